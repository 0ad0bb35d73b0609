Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'Txt_TotalAsPerMin
        '
        Txt_TotalAsPerMin.TabIndex = 191
        Txt_TotalAsPerMin.Text = "Sub. Total (Min.Rate)"
        Txt_TotalAsPerMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAsPerMRP
        '
        Tlp_TotalAsPerMRP.AutoSize = True
        Tlp_TotalAsPerMRP.ColumnCount = 2
        Tlp_TotalAsPerMRP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalAsPerMRP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalAsPerMRP.Controls.Add(Me.Lbl_TotalAsPerMRP, 0, 0)
        Tlp_TotalAsPerMRP.Controls.Add(Me.Txt_TotalAsPerMRP, 1, 0)
        Tlp_TotalAsPerMRP.Location = New System.Drawing.Point(0, 50)
        Tlp_TotalAsPerMRP.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalAsPerMRP.Name = "Tlp_TotalAsPerMRP"
        Tlp_TotalAsPerMRP.RowCount = 1
        Tlp_TotalAsPerMRP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalAsPerMRP.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalAsPerMRP.TabIndex = 1
        Tlp_TotalAsPerMRP.Visible = False
        '
        'Lbl_TotalAsPerMRP
        '
        Lbl_TotalAsPerMRP.AutoSize = True
        Lbl_TotalAsPerMRP.BackColor = System.Drawing.Color.SlateGray
        Lbl_TotalAsPerMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalAsPerMRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalAsPerMRP.ForeColor = System.Drawing.Color.White
        Lbl_TotalAsPerMRP.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalAsPerMRP.Name = "Lbl_TotalAsPerMRP"
        Lbl_TotalAsPerMRP.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalAsPerMRP.TabIndex = 190
        Lbl_TotalAsPerMRP.Text = "Sub. Total (MRP)"
        '
        'Txt_TotalAsPerMRP
        '
        Txt_TotalAsPerMRP.AutoSize = True
        Txt_TotalAsPerMRP.BackColor = System.Drawing.Color.LimeGreen
        Txt_TotalAsPerMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalAsPerMRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalAsPerMRP.ForeColor = System.Drawing.Color.White
        Txt_TotalAsPerMRP.Location = New System.Drawing.Point(163, 0)
        Txt_TotalAsPerMRP.Name = "Txt_TotalAsPerMRP"
        Txt_TotalAsPerMRP.Size = New System.Drawing.Size(194, 25)
        Txt_TotalAsPerMRP.TabIndex = 191
        Txt_TotalAsPerMRP.Text = "Sub. Total (as per MRP)"
        Txt_TotalAsPerMRP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_Saving
        '
        Tlp_Saving.AutoSize = True
        Tlp_Saving.ColumnCount = 2
        Tlp_Saving.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_Saving.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_Saving.Controls.Add(Me.Lbl_Saving, 0, 0)
        Tlp_Saving.Controls.Add(Me.Txt_Saving, 1, 0)
        Tlp_Saving.Dock = System.Windows.Forms.DockStyle.Fill
        Tlp_Saving.Location = New System.Drawing.Point(0, 75)
        Tlp_Saving.Margin = New System.Windows.Forms.Padding(0)
        Tlp_Saving.Name = "Tlp_Saving"
        Tlp_Saving.RowCount = 1
        Tlp_Saving.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_Saving.Size = New System.Drawing.Size(360, 25)
        Tlp_Saving.TabIndex = 2
        Tlp_Saving.Visible = False
        '
        'Lbl_Saving
        '
        Lbl_Saving.AutoSize = True
        Lbl_Saving.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_Saving.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_Saving.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Saving.ForeColor = System.Drawing.Color.White
        Lbl_Saving.Location = New System.Drawing.Point(3, 0)
        Lbl_Saving.Name = "Lbl_Saving"
        Lbl_Saving.Size = New System.Drawing.Size(154, 25)
        Lbl_Saving.TabIndex = 191
        Lbl_Saving.Text = "Saving"
        '
        'Txt_Saving
        '
        Txt_Saving.AutoSize = True
        Txt_Saving.BackColor = System.Drawing.Color.DarkOrange
        Txt_Saving.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_Saving.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_Saving.ForeColor = System.Drawing.Color.White
        Txt_Saving.Location = New System.Drawing.Point(163, 0)
        Txt_Saving.Name = "Txt_Saving"
        Txt_Saving.Size = New System.Drawing.Size(194, 25)
        Txt_Saving.TabIndex = 192
        Txt_Saving.Text = "Saving"
        Txt_Saving.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_SubTotalBeforeDisc
        '
        Tlp_SubTotalBeforeDisc.AutoSize = True
        Tlp_SubTotalBeforeDisc.ColumnCount = 2
        Tlp_SubTotalBeforeDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_SubTotalBeforeDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_SubTotalBeforeDisc.Controls.Add(Me.Lbl_SubTotalBeforeDisc, 0, 0)
        Tlp_SubTotalBeforeDisc.Controls.Add(Me.Txt_SubTotalBeforeDisc, 1, 0)
        Tlp_SubTotalBeforeDisc.Location = New System.Drawing.Point(0, 100)
        Tlp_SubTotalBeforeDisc.Margin = New System.Windows.Forms.Padding(0)
        Tlp_SubTotalBeforeDisc.Name = "Tlp_SubTotalBeforeDisc"
        Tlp_SubTotalBeforeDisc.RowCount = 1
        Tlp_SubTotalBeforeDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_SubTotalBeforeDisc.Size = New System.Drawing.Size(360, 25)
        Tlp_SubTotalBeforeDisc.TabIndex = 3
        Tlp_SubTotalBeforeDisc.Visible = False
        '
        'Tlp_TotalTradeOffer
        '
        Tlp_TotalTradeOffer.AutoSize = True
        Tlp_TotalTradeOffer.ColumnCount = 2
        Tlp_TotalTradeOffer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalTradeOffer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalTradeOffer.Controls.Add(Me.Lbl_TotalTradeOffer, 0, 0)
        Tlp_TotalTradeOffer.Controls.Add(Me.Txt_TotalTradeOffer, 1, 0)
        Tlp_TotalTradeOffer.Location = New System.Drawing.Point(0, 125)
        Tlp_TotalTradeOffer.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalTradeOffer.Name = "Tlp_TotalTradeOffer"
        Tlp_TotalTradeOffer.RowCount = 1
        Tlp_TotalTradeOffer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalTradeOffer.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalTradeOffer.TabIndex = 4
        Tlp_TotalTradeOffer.Visible = False
        '
        'Tlp_TotalDistDisc
        '
        Tlp_TotalDistDisc.AutoSize = True
        Tlp_TotalDistDisc.ColumnCount = 2
        Tlp_TotalDistDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalDistDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalDistDisc.Controls.Add(Me.Lbl_TotalDistDisc, 0, 0)
        Tlp_TotalDistDisc.Controls.Add(Me.Txt_TotalDistDisc, 1, 0)
        Tlp_TotalDistDisc.Location = New System.Drawing.Point(0, 150)
        Tlp_TotalDistDisc.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalDistDisc.Name = "Tlp_TotalDistDisc"
        Tlp_TotalDistDisc.RowCount = 1
        Tlp_TotalDistDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalDistDisc.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalDistDisc.TabIndex = 13076
        Tlp_TotalDistDisc.Visible = False
        '
        'Lbl_TotalDistDisc
        '
        Lbl_TotalDistDisc.AutoSize = True
        Lbl_TotalDistDisc.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_TotalDistDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalDistDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalDistDisc.ForeColor = System.Drawing.Color.White
        Lbl_TotalDistDisc.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalDistDisc.Name = "Lbl_TotalDistDisc"
        Lbl_TotalDistDisc.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalDistDisc.TabIndex = 171
        Lbl_TotalDistDisc.Text = "Total Dist. Disc."
        '
        'Txt_TotalDistDisc
        '
        Txt_TotalDistDisc.AutoSize = True
        Txt_TotalDistDisc.BackColor = System.Drawing.Color.DarkMagenta
        Txt_TotalDistDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalDistDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalDistDisc.ForeColor = System.Drawing.Color.White
        Txt_TotalDistDisc.Location = New System.Drawing.Point(163, 0)
        Txt_TotalDistDisc.Name = "Txt_TotalDistDisc"
        Txt_TotalDistDisc.Size = New System.Drawing.Size(194, 25)
        Txt_TotalDistDisc.TabIndex = 182
        Txt_TotalDistDisc.Text = "Total Dist. Disc"
        Txt_TotalDistDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalSoleDisc
        '
        Tlp_TotalSoleDisc.AutoSize = True
        Tlp_TotalSoleDisc.ColumnCount = 2
        Tlp_TotalSoleDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalSoleDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalSoleDisc.Controls.Add(Me.Lbl_TotalSoleDisc, 0, 0)
        Tlp_TotalSoleDisc.Controls.Add(Me.Txt_TotalSoleDisc, 1, 0)
        Tlp_TotalSoleDisc.Location = New System.Drawing.Point(0, 175)
        Tlp_TotalSoleDisc.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalSoleDisc.Name = "Tlp_TotalSoleDisc"
        Tlp_TotalSoleDisc.RowCount = 1
        Tlp_TotalSoleDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalSoleDisc.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalSoleDisc.TabIndex = 13077
        Tlp_TotalSoleDisc.Visible = False
        '
        'Lbl_TotalSoleDisc
        '
        Lbl_TotalSoleDisc.AutoSize = True
        Lbl_TotalSoleDisc.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_TotalSoleDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalSoleDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalSoleDisc.ForeColor = System.Drawing.Color.White
        Lbl_TotalSoleDisc.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalSoleDisc.Name = "Lbl_TotalSoleDisc"
        Lbl_TotalSoleDisc.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalSoleDisc.TabIndex = 171
        Lbl_TotalSoleDisc.Text = "Total Sole Disc."
        '
        'Txt_TotalSoleDisc
        '
        Txt_TotalSoleDisc.AutoSize = True
        Txt_TotalSoleDisc.BackColor = System.Drawing.Color.DarkMagenta
        Txt_TotalSoleDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalSoleDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalSoleDisc.ForeColor = System.Drawing.Color.White
        Txt_TotalSoleDisc.Location = New System.Drawing.Point(163, 0)
        Txt_TotalSoleDisc.Name = "Txt_TotalSoleDisc"
        Txt_TotalSoleDisc.Size = New System.Drawing.Size(194, 25)
        Txt_TotalSoleDisc.TabIndex = 182
        Txt_TotalSoleDisc.Text = "Total Sole disc."
        Txt_TotalSoleDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalDisc
        '
        Tlp_TotalDisc.AutoSize = True
        Tlp_TotalDisc.ColumnCount = 2
        Tlp_TotalDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalDisc.Controls.Add(Me.Lbl_TotalDisc, 0, 0)
        Tlp_TotalDisc.Controls.Add(Me.Txt_TotalDisc, 1, 0)
        Tlp_TotalDisc.Location = New System.Drawing.Point(0, 200)
        Tlp_TotalDisc.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalDisc.Name = "Tlp_TotalDisc"
        Tlp_TotalDisc.RowCount = 1
        Tlp_TotalDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalDisc.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalDisc.TabIndex = 5
        Tlp_TotalDisc.Visible = False
        '
        'Tlp_TotalDisc2
        '
        Tlp_TotalDisc2.AutoSize = True
        Tlp_TotalDisc2.ColumnCount = 2
        Tlp_TotalDisc2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalDisc2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalDisc2.Controls.Add(Me.Lbl_TotalDisc2, 0, 0)
        Tlp_TotalDisc2.Controls.Add(Me.Txt_TotalDisc2, 1, 0)
        Tlp_TotalDisc2.Location = New System.Drawing.Point(0, 225)
        Tlp_TotalDisc2.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalDisc2.Name = "Tlp_TotalDisc2"
        Tlp_TotalDisc2.RowCount = 1
        Tlp_TotalDisc2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalDisc2.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalDisc2.TabIndex = 13079
        Tlp_TotalDisc2.Visible = False
        '
        'Lbl_TotalDisc2
        '
        Lbl_TotalDisc2.AutoSize = True
        Lbl_TotalDisc2.BackColor = System.Drawing.Color.SlateGray
        Lbl_TotalDisc2.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalDisc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalDisc2.ForeColor = System.Drawing.Color.White
        Lbl_TotalDisc2.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalDisc2.Name = "Lbl_TotalDisc2"
        Lbl_TotalDisc2.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalDisc2.TabIndex = 173
        Lbl_TotalDisc2.Text = "Total Disc2."
        '
        'Txt_TotalDisc2
        '
        Txt_TotalDisc2.AutoSize = True
        Txt_TotalDisc2.BackColor = System.Drawing.Color.DarkMagenta
        Txt_TotalDisc2.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalDisc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalDisc2.ForeColor = System.Drawing.Color.White
        Txt_TotalDisc2.Location = New System.Drawing.Point(163, 0)
        Txt_TotalDisc2.Name = "Txt_TotalDisc2"
        Txt_TotalDisc2.Size = New System.Drawing.Size(194, 25)
        Txt_TotalDisc2.TabIndex = 183
        Txt_TotalDisc2.Text = "Total Disc2."
        Txt_TotalDisc2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_SubTotalBeforeTax
        '
        Tlp_SubTotalBeforeTax.AutoSize = True
        Tlp_SubTotalBeforeTax.ColumnCount = 2
        Tlp_SubTotalBeforeTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_SubTotalBeforeTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_SubTotalBeforeTax.Controls.Add(Me.Lbl_SubTotalBeforeTax, 0, 0)
        Tlp_SubTotalBeforeTax.Controls.Add(Me.Txt_SubTotalBeforeTax, 1, 0)
        Tlp_SubTotalBeforeTax.Location = New System.Drawing.Point(0, 250)
        Tlp_SubTotalBeforeTax.Margin = New System.Windows.Forms.Padding(0)
        Tlp_SubTotalBeforeTax.Name = "Tlp_SubTotalBeforeTax"
        Tlp_SubTotalBeforeTax.RowCount = 1
        Tlp_SubTotalBeforeTax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_SubTotalBeforeTax.Size = New System.Drawing.Size(360, 25)
        Tlp_SubTotalBeforeTax.TabIndex = 6
        Tlp_SubTotalBeforeTax.Visible = False
        '
        'Tlp_TotalTax
        '
        Tlp_TotalTax.AutoSize = True
        Tlp_TotalTax.ColumnCount = 2
        Tlp_TotalTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalTax.Controls.Add(Me.Lbl_TotalTax, 0, 0)
        Tlp_TotalTax.Controls.Add(Me.Txt_TotalTax, 1, 0)
        Tlp_TotalTax.Location = New System.Drawing.Point(0, 275)
        Tlp_TotalTax.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalTax.Name = "Tlp_TotalTax"
        Tlp_TotalTax.RowCount = 1
        Tlp_TotalTax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalTax.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalTax.TabIndex = 7
        Tlp_TotalTax.Visible = False
        '
        'Tlp_TotalTax2
        '
        Tlp_TotalTax2.AutoSize = True
        Tlp_TotalTax2.ColumnCount = 2
        Tlp_TotalTax2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalTax2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalTax2.Controls.Add(Me.Lbl_TotalTax2, 0, 0)
        Tlp_TotalTax2.Controls.Add(Me.Txt_TotalTax2, 1, 0)
        Tlp_TotalTax2.Location = New System.Drawing.Point(0, 300)
        Tlp_TotalTax2.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalTax2.Name = "Tlp_TotalTax2"
        Tlp_TotalTax2.RowCount = 1
        Tlp_TotalTax2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalTax2.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalTax2.TabIndex = 25
        Tlp_TotalTax2.Visible = False
        '
        'Lbl_TotalTax2
        '
        Lbl_TotalTax2.AutoSize = True
        Lbl_TotalTax2.BackColor = System.Drawing.Color.SlateGray
        Lbl_TotalTax2.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalTax2.ForeColor = System.Drawing.Color.White
        Lbl_TotalTax2.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalTax2.Name = "Lbl_TotalTax2"
        Lbl_TotalTax2.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalTax2.TabIndex = 177
        Lbl_TotalTax2.Text = "Total Tax 2"
        '
        'Txt_TotalTax2
        '
        Txt_TotalTax2.AutoSize = True
        Txt_TotalTax2.BackColor = System.Drawing.Color.LimeGreen
        Txt_TotalTax2.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalTax2.ForeColor = System.Drawing.Color.White
        Txt_TotalTax2.Location = New System.Drawing.Point(163, 0)
        Txt_TotalTax2.Name = "Txt_TotalTax2"
        Txt_TotalTax2.Size = New System.Drawing.Size(194, 25)
        Txt_TotalTax2.TabIndex = 185
        Txt_TotalTax2.Text = "Total Tax 2"
        Txt_TotalTax2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalWht
        '
        Tlp_TotalWht.AutoSize = True
        Tlp_TotalWht.ColumnCount = 2
        Tlp_TotalWht.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalWht.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalWht.Controls.Add(Me.lbl_TotalWht, 0, 0)
        Tlp_TotalWht.Controls.Add(Me.Txt_TotalWht, 1, 0)
        Tlp_TotalWht.Location = New System.Drawing.Point(0, 325)
        Tlp_TotalWht.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalWht.Name = "Tlp_TotalWht"
        Tlp_TotalWht.RowCount = 1
        Tlp_TotalWht.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalWht.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalWht.TabIndex = 26
        Tlp_TotalWht.Visible = False
        '
        'lbl_TotalWht
        '
        lbl_TotalWht.AutoSize = True
        lbl_TotalWht.BackColor = System.Drawing.Color.SlateGray
        lbl_TotalWht.Dock = System.Windows.Forms.DockStyle.Fill
        lbl_TotalWht.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_TotalWht.ForeColor = System.Drawing.Color.White
        lbl_TotalWht.Location = New System.Drawing.Point(3, 0)
        lbl_TotalWht.Name = "lbl_TotalWht"
        lbl_TotalWht.Size = New System.Drawing.Size(154, 25)
        lbl_TotalWht.TabIndex = 177
        lbl_TotalWht.Text = "Total WHT"
        '
        'Txt_TotalWht
        '
        Txt_TotalWht.AutoSize = True
        Txt_TotalWht.BackColor = System.Drawing.Color.LimeGreen
        Txt_TotalWht.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalWht.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalWht.ForeColor = System.Drawing.Color.White
        Txt_TotalWht.Location = New System.Drawing.Point(163, 0)
        Txt_TotalWht.Name = "Txt_TotalWht"
        Txt_TotalWht.Size = New System.Drawing.Size(194, 25)
        Txt_TotalWht.TabIndex = 185
        Txt_TotalWht.Text = "Total WHT"
        Txt_TotalWht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_GrandTotal
        '
        Tlp_GrandTotal.AutoSize = True
        Tlp_GrandTotal.ColumnCount = 2
        Tlp_GrandTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_GrandTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_GrandTotal.Controls.Add(Me.Lbl_GrandTotal, 0, 0)
        Tlp_GrandTotal.Controls.Add(Me.Txt_GrandTotal, 1, 0)
        Tlp_GrandTotal.Location = New System.Drawing.Point(0, 350)
        Tlp_GrandTotal.Margin = New System.Windows.Forms.Padding(0)
        Tlp_GrandTotal.Name = "Tlp_GrandTotal"
        Tlp_GrandTotal.RowCount = 1
        Tlp_GrandTotal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Tlp_GrandTotal.Size = New System.Drawing.Size(360, 20)
        Tlp_GrandTotal.TabIndex = 8
        Tlp_GrandTotal.Visible = False
        '
        'Tlp_GrandTotalForex
        '
        Tlp_GrandTotalForex.AutoSize = True
        Tlp_GrandTotalForex.ColumnCount = 2
        Tlp_GrandTotalForex.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_GrandTotalForex.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_GrandTotalForex.Controls.Add(Me.Lbl_GrandTotalForex, 0, 0)
        Tlp_GrandTotalForex.Controls.Add(Me.Txt_GrandTotalForex, 1, 0)
        Tlp_GrandTotalForex.Location = New System.Drawing.Point(0, 370)
        Tlp_GrandTotalForex.Margin = New System.Windows.Forms.Padding(0)
        Tlp_GrandTotalForex.Name = "Tlp_GrandTotalForex"
        Tlp_GrandTotalForex.RowCount = 1
        Tlp_GrandTotalForex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_GrandTotalForex.Size = New System.Drawing.Size(360, 25)
        Tlp_GrandTotalForex.TabIndex = 13078
        Tlp_GrandTotalForex.Visible = False
        '
        'Lbl_GrandTotalForex
        '
        Lbl_GrandTotalForex.AutoSize = True
        Lbl_GrandTotalForex.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_GrandTotalForex.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_GrandTotalForex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_GrandTotalForex.ForeColor = System.Drawing.Color.White
        Lbl_GrandTotalForex.Location = New System.Drawing.Point(3, 0)
        Lbl_GrandTotalForex.Name = "Lbl_GrandTotalForex"
        Lbl_GrandTotalForex.Size = New System.Drawing.Size(154, 25)
        Lbl_GrandTotalForex.TabIndex = 5023
        Lbl_GrandTotalForex.Text = "TOTAL (Forex)"
        '
        'Txt_GrandTotalForex
        '
        Txt_GrandTotalForex.AutoSize = True
        Txt_GrandTotalForex.BackColor = System.Drawing.Color.DarkGreen
        Txt_GrandTotalForex.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_GrandTotalForex.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_GrandTotalForex.ForeColor = System.Drawing.Color.White
        Txt_GrandTotalForex.Location = New System.Drawing.Point(163, 0)
        Txt_GrandTotalForex.Name = "Txt_GrandTotalForex"
        Txt_GrandTotalForex.Size = New System.Drawing.Size(194, 25)
        Txt_GrandTotalForex.TabIndex = 205
        Txt_GrandTotalForex.Text = "TOTAL (Forex)"
        Txt_GrandTotalForex.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_FreightTotal
        '
        Tlp_FreightTotal.AutoSize = True
        Tlp_FreightTotal.ColumnCount = 2
        Tlp_FreightTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_FreightTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_FreightTotal.Controls.Add(Me.Lbl_FreightTotal, 0, 0)
        Tlp_FreightTotal.Controls.Add(Me.Txt_FreightTotal, 1, 0)
        Tlp_FreightTotal.Location = New System.Drawing.Point(0, 395)
        Tlp_FreightTotal.Margin = New System.Windows.Forms.Padding(0)
        Tlp_FreightTotal.Name = "Tlp_FreightTotal"
        Tlp_FreightTotal.RowCount = 1
        Tlp_FreightTotal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_FreightTotal.Size = New System.Drawing.Size(360, 25)
        Tlp_FreightTotal.TabIndex = 9
        Tlp_FreightTotal.Visible = False
        '
        'Tlp_TotalAfterFreight
        '
        Tlp_TotalAfterFreight.AutoSize = True
        Tlp_TotalAfterFreight.ColumnCount = 2
        Tlp_TotalAfterFreight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalAfterFreight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalAfterFreight.Controls.Add(Me.Lbl_TotalAfterFreight, 0, 0)
        Tlp_TotalAfterFreight.Controls.Add(Me.Txt_TotalAfterFreight, 1, 0)
        Tlp_TotalAfterFreight.Location = New System.Drawing.Point(0, 420)
        Tlp_TotalAfterFreight.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalAfterFreight.Name = "Tlp_TotalAfterFreight"
        Tlp_TotalAfterFreight.RowCount = 1
        Tlp_TotalAfterFreight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalAfterFreight.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalAfterFreight.TabIndex = 10
        Tlp_TotalAfterFreight.Visible = False
        '
        'Tlp_CashCarryDiscount
        '
        Tlp_CashCarryDiscount.AutoSize = True
        Tlp_CashCarryDiscount.ColumnCount = 2
        Tlp_CashCarryDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_CashCarryDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_CashCarryDiscount.Controls.Add(Me.Cmb_CashCarryDiscount, 1, 0)
        Tlp_CashCarryDiscount.Controls.Add(Me.Lbl_CashCarryDiscount, 0, 0)
        Tlp_CashCarryDiscount.Location = New System.Drawing.Point(360, 0)
        Tlp_CashCarryDiscount.Margin = New System.Windows.Forms.Padding(0)
        Tlp_CashCarryDiscount.Name = "Tlp_CashCarryDiscount"
        Tlp_CashCarryDiscount.RowCount = 1
        Tlp_CashCarryDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Tlp_CashCarryDiscount.Size = New System.Drawing.Size(360, 30)
        Tlp_CashCarryDiscount.TabIndex = 10
        Tlp_CashCarryDiscount.Visible = False
        '
        'Cmb_CashCarryDiscount
        '
        Cmb_CashCarryDiscount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Cmb_CashCarryDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Cmb_CashCarryDiscount.FormattingEnabled = True
        Cmb_CashCarryDiscount.Location = New System.Drawing.Point(163, 3)
        Cmb_CashCarryDiscount.Name = "Cmb_CashCarryDiscount"
        Cmb_CashCarryDiscount.Size = New System.Drawing.Size(194, 24)
        Cmb_CashCarryDiscount.TabIndex = 13062
        '
        'Lbl_CashCarryDiscount
        '
        Lbl_CashCarryDiscount.AutoSize = True
        Lbl_CashCarryDiscount.BackColor = System.Drawing.Color.SlateGray
        Lbl_CashCarryDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_CashCarryDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_CashCarryDiscount.ForeColor = System.Drawing.Color.White
        Lbl_CashCarryDiscount.Location = New System.Drawing.Point(3, 0)
        Lbl_CashCarryDiscount.Name = "Lbl_CashCarryDiscount"
        Lbl_CashCarryDiscount.Size = New System.Drawing.Size(154, 30)
        Lbl_CashCarryDiscount.TabIndex = 197
        Lbl_CashCarryDiscount.Text = "Cash/Carry Disc."
        '
        'Tlp_SpecialDiscount
        '
        Tlp_SpecialDiscount.AutoSize = True
        Tlp_SpecialDiscount.ColumnCount = 2
        Tlp_SpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_SpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_SpecialDiscount.Controls.Add(Me.Lbl_SpecialDiscount, 0, 0)
        Tlp_SpecialDiscount.Controls.Add(Me.Txt_SpecialDiscount, 1, 0)
        Tlp_SpecialDiscount.Location = New System.Drawing.Point(360, 30)
        Tlp_SpecialDiscount.Margin = New System.Windows.Forms.Padding(0)
        Tlp_SpecialDiscount.Name = "Tlp_SpecialDiscount"
        Tlp_SpecialDiscount.RowCount = 1
        Tlp_SpecialDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Tlp_SpecialDiscount.Size = New System.Drawing.Size(360, 30)
        Tlp_SpecialDiscount.TabIndex = 11
        Tlp_SpecialDiscount.Visible = False
        '
        'Lbl_SpecialDiscount
        '
        Lbl_SpecialDiscount.AutoSize = True
        Lbl_SpecialDiscount.BackColor = System.Drawing.Color.SlateGray
        Lbl_SpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_SpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_SpecialDiscount.ForeColor = System.Drawing.Color.White
        Lbl_SpecialDiscount.Location = New System.Drawing.Point(3, 0)
        Lbl_SpecialDiscount.Name = "Lbl_SpecialDiscount"
        Lbl_SpecialDiscount.Size = New System.Drawing.Size(154, 30)
        Lbl_SpecialDiscount.TabIndex = 197
        Lbl_SpecialDiscount.Text = "Special Discount"
        '
        'Txt_SpecialDiscount
        '
        Txt_SpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_SpecialDiscount.Location = New System.Drawing.Point(163, 3)
        Txt_SpecialDiscount.MaxLength = 249
        Txt_SpecialDiscount.Name = "Txt_SpecialDiscount"
        Txt_SpecialDiscount.Size = New System.Drawing.Size(194, 22)
        Txt_SpecialDiscount.TabIndex = 0
        Txt_SpecialDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_CashCarryDiscount2
        '
        Tlp_CashCarryDiscount2.AutoSize = True
        Tlp_CashCarryDiscount2.ColumnCount = 2
        Tlp_CashCarryDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_CashCarryDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_CashCarryDiscount2.Controls.Add(Me.Cmb_CashCarryDiscount2, 1, 0)
        Tlp_CashCarryDiscount2.Controls.Add(Me.Lbl_CashCarryDiscount2, 0, 0)
        Tlp_CashCarryDiscount2.Location = New System.Drawing.Point(360, 60)
        Tlp_CashCarryDiscount2.Margin = New System.Windows.Forms.Padding(0)
        Tlp_CashCarryDiscount2.Name = "Tlp_CashCarryDiscount2"
        Tlp_CashCarryDiscount2.RowCount = 1
        Tlp_CashCarryDiscount2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Tlp_CashCarryDiscount2.Size = New System.Drawing.Size(360, 30)
        Tlp_CashCarryDiscount2.TabIndex = 12
        Tlp_CashCarryDiscount2.Visible = False
        '
        'Cmb_CashCarryDiscount2
        '
        Cmb_CashCarryDiscount2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Cmb_CashCarryDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Cmb_CashCarryDiscount2.FormattingEnabled = True
        Cmb_CashCarryDiscount2.Location = New System.Drawing.Point(163, 3)
        Cmb_CashCarryDiscount2.Name = "Cmb_CashCarryDiscount2"
        Cmb_CashCarryDiscount2.Size = New System.Drawing.Size(194, 24)
        Cmb_CashCarryDiscount2.TabIndex = 13062
        '
        'Lbl_CashCarryDiscount2
        '
        Lbl_CashCarryDiscount2.AutoSize = True
        Lbl_CashCarryDiscount2.BackColor = System.Drawing.Color.SlateGray
        Lbl_CashCarryDiscount2.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_CashCarryDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_CashCarryDiscount2.ForeColor = System.Drawing.Color.White
        Lbl_CashCarryDiscount2.Location = New System.Drawing.Point(3, 0)
        Lbl_CashCarryDiscount2.Name = "Lbl_CashCarryDiscount2"
        Lbl_CashCarryDiscount2.Size = New System.Drawing.Size(154, 30)
        Lbl_CashCarryDiscount2.TabIndex = 197
        Lbl_CashCarryDiscount2.Text = "Cash/Carry Disc. 2"
        '
        'Tlp_SpecialDiscount2
        '
        Tlp_SpecialDiscount2.AutoSize = True
        Tlp_SpecialDiscount2.ColumnCount = 2
        Tlp_SpecialDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_SpecialDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_SpecialDiscount2.Controls.Add(Me.Lbl_SpecialDiscount2, 0, 0)
        Tlp_SpecialDiscount2.Controls.Add(Me.Txt_SpecialDiscount2, 1, 0)
        Tlp_SpecialDiscount2.Location = New System.Drawing.Point(360, 90)
        Tlp_SpecialDiscount2.Margin = New System.Windows.Forms.Padding(0)
        Tlp_SpecialDiscount2.Name = "Tlp_SpecialDiscount2"
        Tlp_SpecialDiscount2.RowCount = 1
        Tlp_SpecialDiscount2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Tlp_SpecialDiscount2.Size = New System.Drawing.Size(360, 30)
        Tlp_SpecialDiscount2.TabIndex = 13
        Tlp_SpecialDiscount2.Visible = False
        '
        'Lbl_SpecialDiscount2
        '
        Lbl_SpecialDiscount2.AutoSize = True
        Lbl_SpecialDiscount2.BackColor = System.Drawing.Color.SlateGray
        Lbl_SpecialDiscount2.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_SpecialDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_SpecialDiscount2.ForeColor = System.Drawing.Color.White
        Lbl_SpecialDiscount2.Location = New System.Drawing.Point(3, 0)
        Lbl_SpecialDiscount2.Name = "Lbl_SpecialDiscount2"
        Lbl_SpecialDiscount2.Size = New System.Drawing.Size(154, 30)
        Lbl_SpecialDiscount2.TabIndex = 197
        Lbl_SpecialDiscount2.Text = "Special Discount 2"
        '
        'Txt_SpecialDiscount2
        '
        Txt_SpecialDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_SpecialDiscount2.Location = New System.Drawing.Point(163, 3)
        Txt_SpecialDiscount2.MaxLength = 249
        Txt_SpecialDiscount2.Name = "Txt_SpecialDiscount2"
        Txt_SpecialDiscount2.Size = New System.Drawing.Size(194, 22)
        Txt_SpecialDiscount2.TabIndex = 0
        Txt_SpecialDiscount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_TotalAfterSpecialDiscount
        '
        Tlp_TotalAfterSpecialDiscount.AutoSize = True
        Tlp_TotalAfterSpecialDiscount.ColumnCount = 2
        Tlp_TotalAfterSpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalAfterSpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalAfterSpecialDiscount.Controls.Add(Me.Lbl_TotalAfterSpecialDiscount, 0, 0)
        Tlp_TotalAfterSpecialDiscount.Controls.Add(Me.Txt_TotalAfterSpecialDiscount, 1, 0)
        Tlp_TotalAfterSpecialDiscount.Location = New System.Drawing.Point(360, 120)
        Tlp_TotalAfterSpecialDiscount.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalAfterSpecialDiscount.Name = "Tlp_TotalAfterSpecialDiscount"
        Tlp_TotalAfterSpecialDiscount.RowCount = 1
        Tlp_TotalAfterSpecialDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalAfterSpecialDiscount.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalAfterSpecialDiscount.TabIndex = 12
        Tlp_TotalAfterSpecialDiscount.Visible = False
        '
        'Lbl_TotalAfterSpecialDiscount
        '
        Lbl_TotalAfterSpecialDiscount.AutoSize = True
        Lbl_TotalAfterSpecialDiscount.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_TotalAfterSpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalAfterSpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalAfterSpecialDiscount.ForeColor = System.Drawing.Color.White
        Lbl_TotalAfterSpecialDiscount.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalAfterSpecialDiscount.Name = "Lbl_TotalAfterSpecialDiscount"
        Lbl_TotalAfterSpecialDiscount.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalAfterSpecialDiscount.TabIndex = 199
        Lbl_TotalAfterSpecialDiscount.Text = "TOTAL (Current Bill)"
        '
        'Txt_TotalAfterSpecialDiscount
        '
        Txt_TotalAfterSpecialDiscount.AutoSize = True
        Txt_TotalAfterSpecialDiscount.BackColor = System.Drawing.Color.LimeGreen
        Txt_TotalAfterSpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalAfterSpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalAfterSpecialDiscount.ForeColor = System.Drawing.Color.White
        Txt_TotalAfterSpecialDiscount.Location = New System.Drawing.Point(163, 0)
        Txt_TotalAfterSpecialDiscount.Name = "Txt_TotalAfterSpecialDiscount"
        Txt_TotalAfterSpecialDiscount.Size = New System.Drawing.Size(194, 25)
        Txt_TotalAfterSpecialDiscount.TabIndex = 200
        Txt_TotalAfterSpecialDiscount.Text = "TotalAfterSpecialDiscount"
        Txt_TotalAfterSpecialDiscount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalCarry
        '
        Tlp_TotalCarry.AutoSize = True
        Tlp_TotalCarry.ColumnCount = 2
        Tlp_TotalCarry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalCarry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalCarry.Controls.Add(Me.Lbl_TotalCarry, 0, 0)
        Tlp_TotalCarry.Controls.Add(Me.Txt_TotalCarry, 1, 0)
        Tlp_TotalCarry.Location = New System.Drawing.Point(360, 145)
        Tlp_TotalCarry.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalCarry.Name = "Tlp_TotalCarry"
        Tlp_TotalCarry.RowCount = 1
        Tlp_TotalCarry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalCarry.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalCarry.TabIndex = 13087
        Tlp_TotalCarry.Visible = False
        '
        'Lbl_TotalCarry
        '
        Lbl_TotalCarry.AutoSize = True
        Lbl_TotalCarry.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_TotalCarry.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalCarry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalCarry.ForeColor = System.Drawing.Color.White
        Lbl_TotalCarry.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalCarry.Name = "Lbl_TotalCarry"
        Lbl_TotalCarry.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalCarry.TabIndex = 5023
        Lbl_TotalCarry.Text = "Total Carry"
        '
        'Txt_TotalCarry
        '
        Txt_TotalCarry.AutoSize = True
        Txt_TotalCarry.BackColor = System.Drawing.Color.PaleGoldenrod
        Txt_TotalCarry.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalCarry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalCarry.ForeColor = System.Drawing.Color.Black
        Txt_TotalCarry.Location = New System.Drawing.Point(163, 0)
        Txt_TotalCarry.Name = "Txt_TotalCarry"
        Txt_TotalCarry.Size = New System.Drawing.Size(194, 25)
        Txt_TotalCarry.TabIndex = 205
        Txt_TotalCarry.Text = "Txt_TotalCarry"
        Txt_TotalCarry.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_ValueAddition
        '
        Tlp_ValueAddition.AutoSize = True
        Tlp_ValueAddition.ColumnCount = 2
        Tlp_ValueAddition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_ValueAddition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_ValueAddition.Controls.Add(Me.Lbl_ValueAddition, 0, 0)
        Tlp_ValueAddition.Controls.Add(Me.Txt_ValueAddition, 1, 0)
        Tlp_ValueAddition.Location = New System.Drawing.Point(360, 170)
        Tlp_ValueAddition.Margin = New System.Windows.Forms.Padding(0)
        Tlp_ValueAddition.Name = "Tlp_ValueAddition"
        Tlp_ValueAddition.RowCount = 1
        Tlp_ValueAddition.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_ValueAddition.Size = New System.Drawing.Size(360, 25)
        Tlp_ValueAddition.TabIndex = 22
        Tlp_ValueAddition.Visible = False
        '
        'Lbl_ValueAddition
        '
        Lbl_ValueAddition.AutoSize = True
        Lbl_ValueAddition.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_ValueAddition.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_ValueAddition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_ValueAddition.ForeColor = System.Drawing.Color.White
        Lbl_ValueAddition.Location = New System.Drawing.Point(3, 0)
        Lbl_ValueAddition.Name = "Lbl_ValueAddition"
        Lbl_ValueAddition.Size = New System.Drawing.Size(154, 25)
        Lbl_ValueAddition.TabIndex = 5023
        Lbl_ValueAddition.Text = "Value Addition"
        '
        'Txt_ValueAddition
        '
        Txt_ValueAddition.AutoSize = True
        Txt_ValueAddition.BackColor = System.Drawing.Color.LimeGreen
        Txt_ValueAddition.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_ValueAddition.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_ValueAddition.ForeColor = System.Drawing.Color.White
        Txt_ValueAddition.Location = New System.Drawing.Point(163, 0)
        Txt_ValueAddition.Name = "Txt_ValueAddition"
        Txt_ValueAddition.Size = New System.Drawing.Size(194, 25)
        Txt_ValueAddition.TabIndex = 205
        Txt_ValueAddition.Text = "Txt_ValueAddition"
        Txt_ValueAddition.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_AmountAfterValueAddion
        '
        Tlp_AmountAfterValueAddion.AutoSize = True
        Tlp_AmountAfterValueAddion.ColumnCount = 2
        Tlp_AmountAfterValueAddion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_AmountAfterValueAddion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_AmountAfterValueAddion.Controls.Add(Me.Lbl_AmountAfterValueAddion, 0, 0)
        Tlp_AmountAfterValueAddion.Controls.Add(Me.Txt_AmountAfterValueAddion, 1, 0)
        Tlp_AmountAfterValueAddion.Location = New System.Drawing.Point(360, 195)
        Tlp_AmountAfterValueAddion.Margin = New System.Windows.Forms.Padding(0)
        Tlp_AmountAfterValueAddion.Name = "Tlp_AmountAfterValueAddion"
        Tlp_AmountAfterValueAddion.RowCount = 1
        Tlp_AmountAfterValueAddion.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_AmountAfterValueAddion.Size = New System.Drawing.Size(360, 25)
        Tlp_AmountAfterValueAddion.TabIndex = 23
        Tlp_AmountAfterValueAddion.Visible = False
        '
        'Lbl_AmountAfterValueAddion
        '
        Lbl_AmountAfterValueAddion.AutoSize = True
        Lbl_AmountAfterValueAddion.BackColor = System.Drawing.Color.SlateGray
        Lbl_AmountAfterValueAddion.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_AmountAfterValueAddion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_AmountAfterValueAddion.ForeColor = System.Drawing.Color.White
        Lbl_AmountAfterValueAddion.Location = New System.Drawing.Point(3, 0)
        Lbl_AmountAfterValueAddion.Name = "Lbl_AmountAfterValueAddion"
        Lbl_AmountAfterValueAddion.Size = New System.Drawing.Size(154, 25)
        Lbl_AmountAfterValueAddion.TabIndex = 5024
        Lbl_AmountAfterValueAddion.Text = "Amount after Value Add"
        '
        'Txt_AmountAfterValueAddion
        '
        Txt_AmountAfterValueAddion.AutoSize = True
        Txt_AmountAfterValueAddion.BackColor = System.Drawing.Color.LimeGreen
        Txt_AmountAfterValueAddion.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_AmountAfterValueAddion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_AmountAfterValueAddion.ForeColor = System.Drawing.Color.White
        Txt_AmountAfterValueAddion.Location = New System.Drawing.Point(163, 0)
        Txt_AmountAfterValueAddion.Name = "Txt_AmountAfterValueAddion"
        Txt_AmountAfterValueAddion.Size = New System.Drawing.Size(194, 25)
        Txt_AmountAfterValueAddion.TabIndex = 205
        Txt_AmountAfterValueAddion.Text = "Txt_AmountAfterValueAddion"
        Txt_AmountAfterValueAddion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_PreviousBal
        '
        Tlp_PreviousBal.AutoSize = True
        Tlp_PreviousBal.ColumnCount = 2
        Tlp_PreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_PreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_PreviousBal.Controls.Add(Me.Lbl_PreviousBal, 0, 0)
        Tlp_PreviousBal.Controls.Add(Me.Txt_PreviousBal, 1, 0)
        Tlp_PreviousBal.Location = New System.Drawing.Point(360, 220)
        Tlp_PreviousBal.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PreviousBal.Name = "Tlp_PreviousBal"
        Tlp_PreviousBal.RowCount = 1
        Tlp_PreviousBal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_PreviousBal.Size = New System.Drawing.Size(360, 25)
        Tlp_PreviousBal.TabIndex = 13
        Tlp_PreviousBal.Visible = False
        '
        'Lbl_PreviousBal
        '
        Lbl_PreviousBal.AutoSize = True
        Lbl_PreviousBal.BackColor = System.Drawing.Color.SlateGray
        Lbl_PreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_PreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PreviousBal.ForeColor = System.Drawing.Color.White
        Lbl_PreviousBal.Location = New System.Drawing.Point(3, 0)
        Lbl_PreviousBal.Name = "Lbl_PreviousBal"
        Lbl_PreviousBal.Size = New System.Drawing.Size(154, 25)
        Lbl_PreviousBal.TabIndex = 5013
        Lbl_PreviousBal.Text = "Previous Balance"
        '
        'Txt_PreviousBal
        '
        Txt_PreviousBal.AutoSize = True
        Txt_PreviousBal.BackColor = System.Drawing.Color.Crimson
        Txt_PreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_PreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_PreviousBal.ForeColor = System.Drawing.Color.White
        Txt_PreviousBal.Location = New System.Drawing.Point(163, 0)
        Txt_PreviousBal.Name = "Txt_PreviousBal"
        Txt_PreviousBal.Size = New System.Drawing.Size(194, 25)
        Txt_PreviousBal.TabIndex = 5014
        Txt_PreviousBal.Text = "Previous Balance"
        Txt_PreviousBal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAfterPreviousBal
        '
        Tlp_TotalAfterPreviousBal.AutoSize = True
        Tlp_TotalAfterPreviousBal.ColumnCount = 2
        Tlp_TotalAfterPreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Tlp_TotalAfterPreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Tlp_TotalAfterPreviousBal.Controls.Add(Me.Lbl_TotalAfterPreviousBal, 0, 0)
        Tlp_TotalAfterPreviousBal.Controls.Add(Me.Txt_TotalAfterPreviousBal, 1, 0)
        Tlp_TotalAfterPreviousBal.Location = New System.Drawing.Point(360, 245)
        Tlp_TotalAfterPreviousBal.Margin = New System.Windows.Forms.Padding(0)
        Tlp_TotalAfterPreviousBal.Name = "Tlp_TotalAfterPreviousBal"
        Tlp_TotalAfterPreviousBal.RowCount = 1
        Tlp_TotalAfterPreviousBal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_TotalAfterPreviousBal.Size = New System.Drawing.Size(360, 25)
        Tlp_TotalAfterPreviousBal.TabIndex = 14
        Tlp_TotalAfterPreviousBal.Visible = False
        '
        'Lbl_TotalAfterPreviousBal
        '
        Lbl_TotalAfterPreviousBal.AutoSize = True
        Lbl_TotalAfterPreviousBal.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_TotalAfterPreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalAfterPreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalAfterPreviousBal.ForeColor = System.Drawing.Color.White
        Lbl_TotalAfterPreviousBal.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalAfterPreviousBal.Name = "Lbl_TotalAfterPreviousBal"
        Lbl_TotalAfterPreviousBal.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalAfterPreviousBal.TabIndex = 5015
        Lbl_TotalAfterPreviousBal.Text = "TOTAL "
        '
        'Txt_TotalAfterPreviousBal
        '
        Txt_TotalAfterPreviousBal.AutoSize = True
        Txt_TotalAfterPreviousBal.BackColor = System.Drawing.Color.SteelBlue
        Txt_TotalAfterPreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalAfterPreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalAfterPreviousBal.ForeColor = System.Drawing.Color.White
        Txt_TotalAfterPreviousBal.Location = New System.Drawing.Point(163, 0)
        Txt_TotalAfterPreviousBal.Name = "Txt_TotalAfterPreviousBal"
        Txt_TotalAfterPreviousBal.Size = New System.Drawing.Size(194, 25)
        Txt_TotalAfterPreviousBal.TabIndex = 5016
        Txt_TotalAfterPreviousBal.Text = "Total After Prev Bal"
        Txt_TotalAfterPreviousBal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_PaidByCash
        '
        Tlp_PaidByCash.AutoSize = True
        Tlp_PaidByCash.ColumnCount = 2

    End Sub

End Class
