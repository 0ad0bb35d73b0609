Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Tlp_PaidByCash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_PaidByCash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_PaidByCash.Controls.Add(Me.Lbl_PaidByCash, 0, 0)
        Me.Tlp_PaidByCash.Controls.Add(Me.Cmb_BooksCash, 1, 0)
        Me.Tlp_PaidByCash.Controls.Add(Me.Txt_AmountAdjustedCash, 1, 1)
        Me.Tlp_PaidByCash.Controls.Add(Me.Label11, 0, 1)
        Me.Tlp_PaidByCash.Location = New System.Drawing.Point(360, 270)
        Me.Tlp_PaidByCash.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PaidByCash.Name = "Tlp_PaidByCash"
        Me.Tlp_PaidByCash.RowCount = 2
        Me.Tlp_PaidByCash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PaidByCash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByCash.Size = New System.Drawing.Size(360, 56)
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
        Me.Lbl_PaidByCash.Location = New System.Drawing.Point(3, 0)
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
        Me.Cmb_BooksCash.Location = New System.Drawing.Point(163, 3)
        Me.Cmb_BooksCash.Name = "Cmb_BooksCash"
        Me.Cmb_BooksCash.Size = New System.Drawing.Size(194, 24)
        Me.Cmb_BooksCash.TabIndex = 1
        '
        'Txt_AmountAdjustedCash
        '
        Me.Txt_AmountAdjustedCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAdjustedCash.Location = New System.Drawing.Point(163, 29)
        Me.Txt_AmountAdjustedCash.MaxLength = 249
        Me.Txt_AmountAdjustedCash.Name = "Txt_AmountAdjustedCash"
        Me.Txt_AmountAdjustedCash.Size = New System.Drawing.Size(194, 22)
        Me.Txt_AmountAdjustedCash.TabIndex = 2
        Me.Txt_AmountAdjustedCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.SeaGreen
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(3, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(154, 30)
        Me.Label11.TabIndex = 201
        Me.Label11.Text = "Cash Amount"
        '
        'Tlp_PaidByChq
        '
        Me.Tlp_PaidByChq.AutoSize = True
        Me.Tlp_PaidByChq.ColumnCount = 2
        Me.Tlp_PaidByChq.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_PaidByChq.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_PaidByChq.Controls.Add(Me.Lbl_PaidByChq, 0, 0)
        Me.Tlp_PaidByChq.Controls.Add(Me.Cmb_BooksChq, 1, 0)
        Me.Tlp_PaidByChq.Controls.Add(Me.Txt_AmountAdjustedChq, 1, 1)
        Me.Tlp_PaidByChq.Controls.Add(Me.Label14, 0, 1)
        Me.Tlp_PaidByChq.Controls.Add(Me.Dt_ChqDated, 1, 2)
        Me.Tlp_PaidByChq.Controls.Add(Me.Txt_ChqDetail, 1, 3)
        Me.Tlp_PaidByChq.Controls.Add(Me.Label15, 0, 2)
        Me.Tlp_PaidByChq.Controls.Add(Me.Label17, 0, 3)
        Me.Tlp_PaidByChq.Location = New System.Drawing.Point(360, 326)
        Me.Tlp_PaidByChq.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PaidByChq.Name = "Tlp_PaidByChq"
        Me.Tlp_PaidByChq.RowCount = 4
        Me.Tlp_PaidByChq.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PaidByChq.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByChq.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PaidByChq.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByChq.Size = New System.Drawing.Size(360, 112)
        Me.Tlp_PaidByChq.TabIndex = 16
        Me.Tlp_PaidByChq.Visible = False
        '
        'Lbl_PaidByChq
        '
        Me.Lbl_PaidByChq.AutoSize = True
        Me.Lbl_PaidByChq.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Lbl_PaidByChq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_PaidByChq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PaidByChq.ForeColor = System.Drawing.Color.White
        Me.Lbl_PaidByChq.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PaidByChq.Name = "Lbl_PaidByChq"
        Me.Lbl_PaidByChq.Size = New System.Drawing.Size(154, 26)
        Me.Lbl_PaidByChq.TabIndex = 5019
        Me.Lbl_PaidByChq.Text = "Paid by (Chq.)"
        '
        'Cmb_BooksChq
        '
        Me.Cmb_BooksChq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BooksChq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BooksChq.FormattingEnabled = True
        Me.Cmb_BooksChq.Location = New System.Drawing.Point(163, 3)
        Me.Cmb_BooksChq.Name = "Cmb_BooksChq"
        Me.Cmb_BooksChq.Size = New System.Drawing.Size(194, 24)
        Me.Cmb_BooksChq.TabIndex = 3
        '
        'Txt_AmountAdjustedChq
        '
        Me.Txt_AmountAdjustedChq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAdjustedChq.Location = New System.Drawing.Point(163, 29)
        Me.Txt_AmountAdjustedChq.MaxLength = 249
        Me.Txt_AmountAdjustedChq.Name = "Txt_AmountAdjustedChq"
        Me.Txt_AmountAdjustedChq.Size = New System.Drawing.Size(194, 22)
        Me.Txt_AmountAdjustedChq.TabIndex = 4
        Me.Txt_AmountAdjustedChq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(3, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(154, 30)
        Me.Label14.TabIndex = 201
        Me.Label14.Text = "Chq. Amount"
        '
        'Dt_ChqDated
        '
        Me.Dt_ChqDated.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ChqDated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ChqDated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ChqDated.Location = New System.Drawing.Point(163, 59)
        Me.Dt_ChqDated.Name = "Dt_ChqDated"
        Me.Dt_ChqDated.Size = New System.Drawing.Size(194, 22)
        Me.Dt_ChqDated.TabIndex = 5
        '
        'Txt_ChqDetail
        '
        Me.Txt_ChqDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChqDetail.Location = New System.Drawing.Point(163, 85)
        Me.Txt_ChqDetail.MaxLength = 249
        Me.Txt_ChqDetail.Name = "Txt_ChqDetail"
        Me.Txt_ChqDetail.Size = New System.Drawing.Size(194, 22)
        Me.Txt_ChqDetail.TabIndex = 6
        Me.Txt_ChqDetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(3, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(154, 26)
        Me.Label15.TabIndex = 201
        Me.Label15.Text = "Chq. Dated"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(3, 82)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(154, 30)
        Me.Label17.TabIndex = 201
        Me.Label17.Text = "Chq. # / Bank / Branch"
        '
        'Tlp_PaidByCreditCard
        '
        Me.Tlp_PaidByCreditCard.AutoSize = True
        Me.Tlp_PaidByCreditCard.ColumnCount = 2
        Me.Tlp_PaidByCreditCard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_PaidByCreditCard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Lbl_PaidByCreditCard, 0, 0)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Cmb_BooksCreditCard, 1, 0)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Cmb_CreditCardType, 1, 1)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Txt_AmountAdjustedCreditCard, 1, 2)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Txt_CreditCardApprovalNo, 1, 3)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Txt_CreditCardNo, 1, 4)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Label18, 0, 2)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Label24, 0, 1)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Label23, 0, 4)
        Me.Tlp_PaidByCreditCard.Controls.Add(Me.Label25, 0, 3)
        Me.Tlp_PaidByCreditCard.Location = New System.Drawing.Point(720, 0)
        Me.Tlp_PaidByCreditCard.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PaidByCreditCard.Name = "Tlp_PaidByCreditCard"
        Me.Tlp_PaidByCreditCard.RowCount = 5
        Me.Tlp_PaidByCreditCard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByCreditCard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByCreditCard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByCreditCard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByCreditCard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByCreditCard.Size = New System.Drawing.Size(360, 150)
        Me.Tlp_PaidByCreditCard.TabIndex = 17
        Me.Tlp_PaidByCreditCard.Visible = False
        '
        'Lbl_PaidByCreditCard
        '
        Me.Lbl_PaidByCreditCard.AutoSize = True
        Me.Lbl_PaidByCreditCard.BackColor = System.Drawing.Color.DarkMagenta
        Me.Lbl_PaidByCreditCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_PaidByCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PaidByCreditCard.ForeColor = System.Drawing.Color.White
        Me.Lbl_PaidByCreditCard.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PaidByCreditCard.Name = "Lbl_PaidByCreditCard"
        Me.Lbl_PaidByCreditCard.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_PaidByCreditCard.TabIndex = 5019
        Me.Lbl_PaidByCreditCard.Text = "Paid by (Card)"
        '
        'Cmb_BooksCreditCard
        '
        Me.Cmb_BooksCreditCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BooksCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BooksCreditCard.FormattingEnabled = True
        Me.Cmb_BooksCreditCard.Location = New System.Drawing.Point(163, 3)
        Me.Cmb_BooksCreditCard.Name = "Cmb_BooksCreditCard"
        Me.Cmb_BooksCreditCard.Size = New System.Drawing.Size(194, 24)
        Me.Cmb_BooksCreditCard.TabIndex = 7
        '
        'Cmb_CreditCardType
        '
        Me.Cmb_CreditCardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CreditCardType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CreditCardType.FormattingEnabled = True
        Me.Cmb_CreditCardType.Items.AddRange(New Object() {"Visa", "Master"})
        Me.Cmb_CreditCardType.Location = New System.Drawing.Point(163, 33)
        Me.Cmb_CreditCardType.Name = "Cmb_CreditCardType"
        Me.Cmb_CreditCardType.Size = New System.Drawing.Size(194, 24)
        Me.Cmb_CreditCardType.TabIndex = 8
        '
        'Txt_AmountAdjustedCreditCard
        '
        Me.Txt_AmountAdjustedCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAdjustedCreditCard.Location = New System.Drawing.Point(163, 63)
        Me.Txt_AmountAdjustedCreditCard.MaxLength = 249
        Me.Txt_AmountAdjustedCreditCard.Name = "Txt_AmountAdjustedCreditCard"
        Me.Txt_AmountAdjustedCreditCard.Size = New System.Drawing.Size(194, 22)
        Me.Txt_AmountAdjustedCreditCard.TabIndex = 9
        Me.Txt_AmountAdjustedCreditCard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CreditCardApprovalNo
        '
        Me.Txt_CreditCardApprovalNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CreditCardApprovalNo.Location = New System.Drawing.Point(163, 93)
        Me.Txt_CreditCardApprovalNo.MaxLength = 249
        Me.Txt_CreditCardApprovalNo.Name = "Txt_CreditCardApprovalNo"
        Me.Txt_CreditCardApprovalNo.Size = New System.Drawing.Size(194, 22)
        Me.Txt_CreditCardApprovalNo.TabIndex = 10
        Me.Txt_CreditCardApprovalNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CreditCardNo
        '
        Me.Txt_CreditCardNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CreditCardNo.Location = New System.Drawing.Point(163, 123)
        Me.Txt_CreditCardNo.MaxLength = 249
        Me.Txt_CreditCardNo.Name = "Txt_CreditCardNo"
        Me.Txt_CreditCardNo.Size = New System.Drawing.Size(194, 22)
        Me.Txt_CreditCardNo.TabIndex = 11
        Me.Txt_CreditCardNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.DarkMagenta
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(3, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(154, 30)
        Me.Label18.TabIndex = 5019
        Me.Label18.Text = "Card Amount"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.DarkMagenta
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(3, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(154, 30)
        Me.Label24.TabIndex = 201
        Me.Label24.Text = "Card Type"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.DarkMagenta
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(3, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(154, 30)
        Me.Label23.TabIndex = 5019
        Me.Label23.Text = "Card No."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.DarkMagenta
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(3, 90)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(154, 30)
        Me.Label25.TabIndex = 201
        Me.Label25.Text = "Card Approval No."
        '
        'Tlp_AmountTendered
        '
        Me.Tlp_AmountTendered.AutoSize = True
        Me.Tlp_AmountTendered.ColumnCount = 2
        Me.Tlp_AmountTendered.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_AmountTendered.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_AmountTendered.Controls.Add(Me.Lbl_AmountTendered, 0, 0)
        Me.Tlp_AmountTendered.Controls.Add(Me.Txt_AmountTendered, 1, 0)
        Me.Tlp_AmountTendered.Location = New System.Drawing.Point(720, 150)
        Me.Tlp_AmountTendered.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_AmountTendered.Name = "Tlp_AmountTendered"
        Me.Tlp_AmountTendered.RowCount = 1
        Me.Tlp_AmountTendered.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_AmountTendered.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_AmountTendered.TabIndex = 18
        Me.Tlp_AmountTendered.Visible = False
        '
        'Lbl_AmountTendered
        '
        Me.Lbl_AmountTendered.AutoSize = True
        Me.Lbl_AmountTendered.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_AmountTendered.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_AmountTendered.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AmountTendered.ForeColor = System.Drawing.Color.White
        Me.Lbl_AmountTendered.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AmountTendered.Name = "Lbl_AmountTendered"
        Me.Lbl_AmountTendered.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_AmountTendered.TabIndex = 5018
        Me.Lbl_AmountTendered.Text = "Amount tendered"
        '
        'Txt_AmountTendered
        '
        Me.Txt_AmountTendered.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountTendered.Location = New System.Drawing.Point(163, 3)
        Me.Txt_AmountTendered.MaxLength = 249
        Me.Txt_AmountTendered.Name = "Txt_AmountTendered"
        Me.Txt_AmountTendered.Size = New System.Drawing.Size(194, 22)
        Me.Txt_AmountTendered.TabIndex = 12
        Me.Txt_AmountTendered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_ChangeReturn
        '
        Me.Tlp_ChangeReturn.AutoSize = True
        Me.Tlp_ChangeReturn.ColumnCount = 2
        Me.Tlp_ChangeReturn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_ChangeReturn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_ChangeReturn.Controls.Add(Me.Lbl_ChangeReturn, 0, 0)
        Me.Tlp_ChangeReturn.Controls.Add(Me.Txt_ChangeReturn, 1, 0)
        Me.Tlp_ChangeReturn.Location = New System.Drawing.Point(720, 180)
        Me.Tlp_ChangeReturn.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ChangeReturn.Name = "Tlp_ChangeReturn"
        Me.Tlp_ChangeReturn.RowCount = 1
        Me.Tlp_ChangeReturn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_ChangeReturn.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_ChangeReturn.TabIndex = 19
        Me.Tlp_ChangeReturn.Visible = False
        '
        'Lbl_ChangeReturn
        '
        Me.Lbl_ChangeReturn.AutoSize = True
        Me.Lbl_ChangeReturn.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_ChangeReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_ChangeReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChangeReturn.ForeColor = System.Drawing.Color.White
        Me.Lbl_ChangeReturn.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ChangeReturn.Name = "Lbl_ChangeReturn"
        Me.Lbl_ChangeReturn.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_ChangeReturn.TabIndex = 5021
        Me.Lbl_ChangeReturn.Text = "Change Return"
        '
        'Txt_ChangeReturn
        '
        Me.Txt_ChangeReturn.AutoSize = True
        Me.Txt_ChangeReturn.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_ChangeReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_ChangeReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChangeReturn.ForeColor = System.Drawing.Color.White
        Me.Txt_ChangeReturn.Location = New System.Drawing.Point(163, 0)
        Me.Txt_ChangeReturn.Name = "Txt_ChangeReturn"
        Me.Txt_ChangeReturn.Size = New System.Drawing.Size(194, 25)
        Me.Txt_ChangeReturn.TabIndex = 5022
        Me.Txt_ChangeReturn.Text = "ChangeReturn"
        Me.Txt_ChangeReturn.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAfterPaid
        '
        Me.Tlp_TotalAfterPaid.AutoSize = True
        Me.Tlp_TotalAfterPaid.ColumnCount = 2
        Me.Tlp_TotalAfterPaid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterPaid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterPaid.Controls.Add(Me.Lbl_TotalAfterPaid, 0, 0)
        Me.Tlp_TotalAfterPaid.Controls.Add(Me.Txt_TotalAfterPaid, 1, 0)
        Me.Tlp_TotalAfterPaid.Location = New System.Drawing.Point(720, 205)
        Me.Tlp_TotalAfterPaid.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterPaid.Name = "Tlp_TotalAfterPaid"
        Me.Tlp_TotalAfterPaid.RowCount = 1
        Me.Tlp_TotalAfterPaid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_TotalAfterPaid.Size = New System.Drawing.Size(360, 26)
        Me.Tlp_TotalAfterPaid.TabIndex = 20
        Me.Tlp_TotalAfterPaid.Visible = False
        '
        'Lbl_TotalAfterPaid
        '
        Me.Lbl_TotalAfterPaid.AutoSize = True
        Me.Lbl_TotalAfterPaid.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAfterPaid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterPaid.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterPaid.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterPaid.Name = "Lbl_TotalAfterPaid"
        Me.Lbl_TotalAfterPaid.Size = New System.Drawing.Size(154, 26)
        Me.Lbl_TotalAfterPaid.TabIndex = 203
        Me.Lbl_TotalAfterPaid.Text = "Balance"
        '
        'Txt_TotalAfterPaid
        '
        Me.Txt_TotalAfterPaid.AutoSize = True
        Me.Txt_TotalAfterPaid.BackColor = System.Drawing.Color.Crimson
        Me.Txt_TotalAfterPaid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterPaid.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterPaid.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAfterPaid.Name = "Txt_TotalAfterPaid"
        Me.Txt_TotalAfterPaid.Size = New System.Drawing.Size(194, 26)
        Me.Txt_TotalAfterPaid.TabIndex = 204
        Me.Txt_TotalAfterPaid.Text = "TotalAfterPaid"
        Me.Txt_TotalAfterPaid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_FreightRebate
        '
        Me.Tlp_FreightRebate.AutoSize = True
        Me.Tlp_FreightRebate.ColumnCount = 2
        Me.Tlp_FreightRebate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_FreightRebate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_FreightRebate.Controls.Add(Me.Lbl_FreightRebate, 0, 0)
        Me.Tlp_FreightRebate.Controls.Add(Me.Txt_FreightRebate, 1, 0)
        Me.Tlp_FreightRebate.Location = New System.Drawing.Point(720, 231)
        Me.Tlp_FreightRebate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FreightRebate.Name = "Tlp_FreightRebate"
        Me.Tlp_FreightRebate.RowCount = 1
        Me.Tlp_FreightRebate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FreightRebate.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_FreightRebate.TabIndex = 21
        Me.Tlp_FreightRebate.Visible = False
        '
        'Lbl_FreightRebate
        '
        Me.Lbl_FreightRebate.AutoSize = True
        Me.Lbl_FreightRebate.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_FreightRebate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_FreightRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FreightRebate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FreightRebate.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_FreightRebate.Name = "Lbl_FreightRebate"
        Me.Lbl_FreightRebate.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_FreightRebate.TabIndex = 5017
        Me.Lbl_FreightRebate.Text = "Rebate on Freight"
        '
        'Txt_FreightRebate
        '
        Me.Txt_FreightRebate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightRebate.Location = New System.Drawing.Point(163, 3)
        Me.Txt_FreightRebate.MaxLength = 249
        Me.Txt_FreightRebate.Name = "Txt_FreightRebate"
        Me.Txt_FreightRebate.Size = New System.Drawing.Size(194, 22)
        Me.Txt_FreightRebate.TabIndex = 13
        Me.Txt_FreightRebate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_Commission
        '
        Me.Tlp_Commission.AutoSize = True
        Me.Tlp_Commission.ColumnCount = 2
        Me.Tlp_Commission.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_Commission.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Commission.Controls.Add(Me.Lbl_Commission, 0, 0)
        Me.Tlp_Commission.Controls.Add(Me.Txt_Commission, 1, 0)
        Me.Tlp_Commission.Location = New System.Drawing.Point(720, 261)
        Me.Tlp_Commission.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Commission.Name = "Tlp_Commission"
        Me.Tlp_Commission.RowCount = 1
        Me.Tlp_Commission.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Commission.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_Commission.TabIndex = 13081
        Me.Tlp_Commission.Visible = False
        '
        'Lbl_Commission
        '
        Me.Lbl_Commission.AutoSize = True
        Me.Lbl_Commission.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_Commission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Commission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Commission.ForeColor = System.Drawing.Color.White
        Me.Lbl_Commission.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Commission.Name = "Lbl_Commission"
        Me.Lbl_Commission.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_Commission.TabIndex = 173
        Me.Lbl_Commission.Text = "Commission"
        '
        'Txt_Commission
        '
        Me.Txt_Commission.AutoSize = True
        Me.Txt_Commission.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_Commission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Commission.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Commission.ForeColor = System.Drawing.Color.White
        Me.Txt_Commission.Location = New System.Drawing.Point(163, 0)
        Me.Txt_Commission.Name = "Txt_Commission"
        Me.Txt_Commission.Size = New System.Drawing.Size(194, 25)
        Me.Txt_Commission.TabIndex = 183
        Me.Txt_Commission.Text = "Txt_Commission"
        Me.Txt_Commission.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAfterCommission
        '
        Me.Tlp_TotalAfterCommission.AutoSize = True
        Me.Tlp_TotalAfterCommission.ColumnCount = 2
        Me.Tlp_TotalAfterCommission.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterCommission.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterCommission.Controls.Add(Me.Lbl_TotalAfterCommission, 0, 0)
        Me.Tlp_TotalAfterCommission.Controls.Add(Me.Txt_TotalAfterCommission, 1, 0)
        Me.Tlp_TotalAfterCommission.Location = New System.Drawing.Point(720, 286)
        Me.Tlp_TotalAfterCommission.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterCommission.Name = "Tlp_TotalAfterCommission"
        Me.Tlp_TotalAfterCommission.RowCount = 1
        Me.Tlp_TotalAfterCommission.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAfterCommission.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAfterCommission.TabIndex = 13080
        Me.Tlp_TotalAfterCommission.Visible = False
        '
        'Lbl_TotalAfterCommission
        '
        Me.Lbl_TotalAfterCommission.AutoSize = True
        Me.Lbl_TotalAfterCommission.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAfterCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterCommission.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterCommission.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterCommission.Name = "Lbl_TotalAfterCommission"
        Me.Lbl_TotalAfterCommission.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAfterCommission.TabIndex = 175
        Me.Lbl_TotalAfterCommission.Text = "Total After Commission"
        '
        'Txt_TotalAfterCommission
        '
        Me.Txt_TotalAfterCommission.AutoSize = True
        Me.Txt_TotalAfterCommission.BackColor = System.Drawing.Color.DarkOrange
        Me.Txt_TotalAfterCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterCommission.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterCommission.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAfterCommission.Name = "Txt_TotalAfterCommission"
        Me.Txt_TotalAfterCommission.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalAfterCommission.TabIndex = 184
        Me.Txt_TotalAfterCommission.Text = "Txt_TotalAfterCommission"
        Me.Txt_TotalAfterCommission.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_Shipment
        '
        Me.Tlp_Shipment.AutoSize = True
        Me.Tlp_Shipment.ColumnCount = 2
        Me.Tlp_Shipment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_Shipment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Shipment.Controls.Add(Me.Lbl_Shipment, 0, 0)
        Me.Tlp_Shipment.Controls.Add(Me.Txt_Shipment, 1, 0)
        Me.Tlp_Shipment.Location = New System.Drawing.Point(720, 311)
        Me.Tlp_Shipment.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Shipment.Name = "Tlp_Shipment"
        Me.Tlp_Shipment.RowCount = 1
        Me.Tlp_Shipment.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Shipment.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_Shipment.TabIndex = 13083
        Me.Tlp_Shipment.Visible = False
        '
        'Lbl_Shipment
        '
        Me.Lbl_Shipment.AutoSize = True
        Me.Lbl_Shipment.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_Shipment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Shipment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Shipment.ForeColor = System.Drawing.Color.White
        Me.Lbl_Shipment.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Shipment.Name = "Lbl_Shipment"
        Me.Lbl_Shipment.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_Shipment.TabIndex = 173
        Me.Lbl_Shipment.Text = "Shipment"
        '
        'Txt_Shipment
        '
        Me.Txt_Shipment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Shipment.Location = New System.Drawing.Point(163, 3)
        Me.Txt_Shipment.MaxLength = 249
        Me.Txt_Shipment.Name = "Txt_Shipment"
        Me.Txt_Shipment.Size = New System.Drawing.Size(194, 22)
        Me.Txt_Shipment.TabIndex = 13087
        Me.Txt_Shipment.Text = "0"
        Me.Txt_Shipment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_GSTonShipment
        '
        Me.Tlp_GSTonShipment.AutoSize = True
        Me.Tlp_GSTonShipment.ColumnCount = 2
        Me.Tlp_GSTonShipment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_GSTonShipment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_GSTonShipment.Controls.Add(Me.Lbl_GSTonShipment, 0, 0)
        Me.Tlp_GSTonShipment.Controls.Add(Me.Txt_GSTonShipment, 1, 0)
        Me.Tlp_GSTonShipment.Location = New System.Drawing.Point(720, 341)
        Me.Tlp_GSTonShipment.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_GSTonShipment.Name = "Tlp_GSTonShipment"
        Me.Tlp_GSTonShipment.RowCount = 1
        Me.Tlp_GSTonShipment.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_GSTonShipment.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_GSTonShipment.TabIndex = 13084
        Me.Tlp_GSTonShipment.Visible = False
        '
        'Lbl_GSTonShipment
        '
        Me.Lbl_GSTonShipment.AutoSize = True
        Me.Lbl_GSTonShipment.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_GSTonShipment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_GSTonShipment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GSTonShipment.ForeColor = System.Drawing.Color.White
        Me.Lbl_GSTonShipment.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_GSTonShipment.Name = "Lbl_GSTonShipment"
        Me.Lbl_GSTonShipment.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_GSTonShipment.TabIndex = 173
        Me.Lbl_GSTonShipment.Text = "GST on Shipment"
        '
        'Txt_GSTonShipment
        '
        Me.Txt_GSTonShipment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GSTonShipment.Location = New System.Drawing.Point(163, 3)
        Me.Txt_GSTonShipment.MaxLength = 249
        Me.Txt_GSTonShipment.Name = "Txt_GSTonShipment"
        Me.Txt_GSTonShipment.Size = New System.Drawing.Size(194, 22)
        Me.Txt_GSTonShipment.TabIndex = 13089
        Me.Txt_GSTonShipment.Text = "0"
        Me.Txt_GSTonShipment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_TotalAfterGstOnShipment
        '
        Me.Tlp_TotalAfterGstOnShipment.AutoSize = True
        Me.Tlp_TotalAfterGstOnShipment.ColumnCount = 2
        Me.Tlp_TotalAfterGstOnShipment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterGstOnShipment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterGstOnShipment.Controls.Add(Me.Lbl_TotalAfterGstOnShipment, 0, 0)
        Me.Tlp_TotalAfterGstOnShipment.Controls.Add(Me.Txt_TotalAfterGstOnShipment, 1, 0)
        Me.Tlp_TotalAfterGstOnShipment.Location = New System.Drawing.Point(720, 371)
        Me.Tlp_TotalAfterGstOnShipment.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterGstOnShipment.Name = "Tlp_TotalAfterGstOnShipment"
        Me.Tlp_TotalAfterGstOnShipment.RowCount = 1
        Me.Tlp_TotalAfterGstOnShipment.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_TotalAfterGstOnShipment.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_TotalAfterGstOnShipment.TabIndex = 13082
        Me.Tlp_TotalAfterGstOnShipment.Visible = False
        '
        'Lbl_TotalAfterGstOnShipment
        '
        Me.Lbl_TotalAfterGstOnShipment.AutoSize = True
        Me.Lbl_TotalAfterGstOnShipment.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAfterGstOnShipment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterGstOnShipment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterGstOnShipment.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterGstOnShipment.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterGstOnShipment.Name = "Lbl_TotalAfterGstOnShipment"
        Me.Lbl_TotalAfterGstOnShipment.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_TotalAfterGstOnShipment.TabIndex = 175
        Me.Lbl_TotalAfterGstOnShipment.Text = "Total After GST/Shp."
        '
        'Txt_TotalAfterGstOnShipment
        '
        Me.Txt_TotalAfterGstOnShipment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterGstOnShipment.Location = New System.Drawing.Point(163, 3)
        Me.Txt_TotalAfterGstOnShipment.MaxLength = 249
        Me.Txt_TotalAfterGstOnShipment.Name = "Txt_TotalAfterGstOnShipment"
        Me.Txt_TotalAfterGstOnShipment.Size = New System.Drawing.Size(194, 22)
        Me.Txt_TotalAfterGstOnShipment.TabIndex = 13088
        Me.Txt_TotalAfterGstOnShipment.Text = "0"
        Me.Txt_TotalAfterGstOnShipment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_IbftCharges
        '
        Me.Tlp_IbftCharges.AutoSize = True
        Me.Tlp_IbftCharges.ColumnCount = 2
        Me.Tlp_IbftCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_IbftCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_IbftCharges.Controls.Add(Me.Lbl_IbftCharges, 0, 0)
        Me.Tlp_IbftCharges.Controls.Add(Me.Txt_IbftCharges, 1, 0)
        Me.Tlp_IbftCharges.Location = New System.Drawing.Point(720, 401)
        Me.Tlp_IbftCharges.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_IbftCharges.Name = "Tlp_IbftCharges"
        Me.Tlp_IbftCharges.RowCount = 1
        Me.Tlp_IbftCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_IbftCharges.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_IbftCharges.TabIndex = 13086
        Me.Tlp_IbftCharges.Visible = False
        '
        'Lbl_IbftCharges
        '
        Me.Lbl_IbftCharges.AutoSize = True
        Me.Lbl_IbftCharges.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_IbftCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_IbftCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_IbftCharges.ForeColor = System.Drawing.Color.White
        Me.Lbl_IbftCharges.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_IbftCharges.Name = "Lbl_IbftCharges"
        Me.Lbl_IbftCharges.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_IbftCharges.TabIndex = 173
        Me.Lbl_IbftCharges.Text = "IBFT Charges"
        '
        'Txt_IbftCharges
        '
        Me.Txt_IbftCharges.AutoSize = True
        Me.Txt_IbftCharges.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_IbftCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_IbftCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_IbftCharges.ForeColor = System.Drawing.Color.White
        Me.Txt_IbftCharges.Location = New System.Drawing.Point(163, 0)
        Me.Txt_IbftCharges.Name = "Txt_IbftCharges"
        Me.Txt_IbftCharges.Size = New System.Drawing.Size(194, 25)
        Me.Txt_IbftCharges.TabIndex = 183
        Me.Txt_IbftCharges.Text = "Txt_IbftCharges"
        Me.Txt_IbftCharges.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAfterIbftCharges
        '
        Me.Tlp_TotalAfterIbftCharges.AutoSize = True
        Me.Tlp_TotalAfterIbftCharges.ColumnCount = 2
        Me.Tlp_TotalAfterIbftCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterIbftCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterIbftCharges.Controls.Add(Me.Lbl_TotalAfterIbftCharges, 0, 0)
        Me.Tlp_TotalAfterIbftCharges.Controls.Add(Me.Txt_TotalAfterIbftCharges, 1, 0)
        Me.Tlp_TotalAfterIbftCharges.Location = New System.Drawing.Point(720, 426)
        Me.Tlp_TotalAfterIbftCharges.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterIbftCharges.Name = "Tlp_TotalAfterIbftCharges"
        Me.Tlp_TotalAfterIbftCharges.RowCount = 1
        Me.Tlp_TotalAfterIbftCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAfterIbftCharges.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAfterIbftCharges.TabIndex = 13085
        Me.Tlp_TotalAfterIbftCharges.Visible = False
        '
        'Lbl_TotalAfterIbftCharges
        '
        Me.Lbl_TotalAfterIbftCharges.AutoSize = True
        Me.Lbl_TotalAfterIbftCharges.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAfterIbftCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterIbftCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterIbftCharges.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterIbftCharges.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterIbftCharges.Name = "Lbl_TotalAfterIbftCharges"
        Me.Lbl_TotalAfterIbftCharges.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAfterIbftCharges.TabIndex = 175
        Me.Lbl_TotalAfterIbftCharges.Text = "Total After IBFT Chg."
        '
        'Txt_TotalAfterIbftCharges
        '
        Me.Txt_TotalAfterIbftCharges.AutoSize = True
        Me.Txt_TotalAfterIbftCharges.BackColor = System.Drawing.Color.DarkOrange
        Me.Txt_TotalAfterIbftCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterIbftCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterIbftCharges.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterIbftCharges.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAfterIbftCharges.Name = "Txt_TotalAfterIbftCharges"
        Me.Txt_TotalAfterIbftCharges.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalAfterIbftCharges.TabIndex = 184
        Me.Txt_TotalAfterIbftCharges.Text = "Txt_TotalAfterIbftCharges"
        Me.Txt_TotalAfterIbftCharges.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalZakat
        '
        Me.Tlp_TotalZakat.AutoSize = True
        Me.Tlp_TotalZakat.ColumnCount = 2
        Me.Tlp_TotalZakat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalZakat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalZakat.Controls.Add(Me.Lbl_TotalZakat, 0, 0)
        Me.Tlp_TotalZakat.Controls.Add(Me.Txt_TotalZakat, 1, 0)
        Me.Tlp_TotalZakat.Location = New System.Drawing.Point(1080, 0)
        Me.Tlp_TotalZakat.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalZakat.Name = "Tlp_TotalZakat"
        Me.Tlp_TotalZakat.RowCount = 1
        Me.Tlp_TotalZakat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalZakat.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalZakat.TabIndex = 13088
        Me.Tlp_TotalZakat.Visible = False
        '
        'Lbl_TotalZakat
        '
        Me.Lbl_TotalZakat.AutoSize = True
        Me.Lbl_TotalZakat.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalZakat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalZakat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalZakat.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalZakat.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalZakat.Name = "Lbl_TotalZakat"
        Me.Lbl_TotalZakat.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalZakat.TabIndex = 5023
        Me.Lbl_TotalZakat.Text = "Total Zakat"
        '
        'Txt_TotalZakat
        '
        Me.Txt_TotalZakat.AutoSize = True
        Me.Txt_TotalZakat.BackColor = System.Drawing.Color.Gold
        Me.Txt_TotalZakat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalZakat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalZakat.ForeColor = System.Drawing.Color.Black
        Me.Txt_TotalZakat.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalZakat.Name = "Txt_TotalZakat"
        Me.Txt_TotalZakat.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalZakat.TabIndex = 205
        Me.Txt_TotalZakat.Text = "Txt_TotalZakat"
        Me.Txt_TotalZakat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel_LinkedTrans
        '
        Me.Panel_LinkedTrans.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_LinkedTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_LinkedTrans.Controls.Add(Me.Tab_LinkedTrans)
        Me.Panel_LinkedTrans.Controls.Add(Me.Cmd_LinkedTransShowHide)
        Me.Panel_LinkedTrans.Controls.Add(Me.Lbl_LinkedTrans)
        Me.Panel_LinkedTrans.Location = New System.Drawing.Point(457, 232)
        Me.Panel_LinkedTrans.Name = "Panel_LinkedTrans"
        Me.Panel_LinkedTrans.Size = New System.Drawing.Size(448, 350)
        Me.Panel_LinkedTrans.TabIndex = 13080
        '
        'Tab_LinkedTrans
        '
        Me.Tab_LinkedTrans.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_LinkedTrans.Controls.Add(Me.Tab_LinkedTransGen)
        Me.Tab_LinkedTrans.Controls.Add(Me.Tab_LinkedTransItem)
        Me.Tab_LinkedTrans.Location = New System.Drawing.Point(2, 22)
        Me.Tab_LinkedTrans.Name = "Tab_LinkedTrans"
        Me.Tab_LinkedTrans.SelectedIndex = 0
        Me.Tab_LinkedTrans.Size = New System.Drawing.Size(445, 323)
        Me.Tab_LinkedTrans.TabIndex = 197
        '
        'Tab_LinkedTransGen
        '
        Me.Tab_LinkedTransGen.Controls.Add(Me.Grd_LinkedTransM)
        Me.Tab_LinkedTransGen.Controls.Add(Me.Grd_LinkedTransD)
        Me.Tab_LinkedTransGen.Location = New System.Drawing.Point(4, 29)
        Me.Tab_LinkedTransGen.Name = "Tab_LinkedTransGen"
        Me.Tab_LinkedTransGen.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_LinkedTransGen.Size = New System.Drawing.Size(437, 290)
        Me.Tab_LinkedTransGen.TabIndex = 0
        Me.Tab_LinkedTransGen.Text = "General"
        Me.Tab_LinkedTransGen.UseVisualStyleBackColor = True
        '
        'Grd_LinkedTransM
        '
        Me.Grd_LinkedTransM.AllowUserToAddRows = False
        Me.Grd_LinkedTransM.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransM.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_LinkedTransM.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransM.Location = New System.Drawing.Point(0, 0)
        Me.Grd_LinkedTransM.MultiSelect = False
        Me.Grd_LinkedTransM.Name = "Grd_LinkedTransM"
        Me.Grd_LinkedTransM.ReadOnly = True
        Me.Grd_LinkedTransM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransM.Size = New System.Drawing.Size(435, 174)
        Me.Grd_LinkedTransM.TabIndex = 195
        '
        'Grd_LinkedTransD
        '
        Me.Grd_LinkedTransD.AllowUserToAddRows = False
        Me.Grd_LinkedTransD.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransD.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_LinkedTransD.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransD.Location = New System.Drawing.Point(0, 177)
        Me.Grd_LinkedTransD.MultiSelect = False
        Me.Grd_LinkedTransD.Name = "Grd_LinkedTransD"
        Me.Grd_LinkedTransD.ReadOnly = True
        Me.Grd_LinkedTransD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransD.Size = New System.Drawing.Size(435, 110)
        Me.Grd_LinkedTransD.TabIndex = 196
        '
        'Tab_LinkedTransItem
        '
        Me.Tab_LinkedTransItem.Controls.Add(Me.Grd_LinkedTransItemM)
        Me.Tab_LinkedTransItem.Controls.Add(Me.Grd_LinkedTransItemD)
        Me.Tab_LinkedTransItem.Location = New System.Drawing.Point(4, 29)
        Me.Tab_LinkedTransItem.Name = "Tab_LinkedTransItem"
        Me.Tab_LinkedTransItem.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_LinkedTransItem.Size = New System.Drawing.Size(437, 290)
        Me.Tab_LinkedTransItem.TabIndex = 1
        Me.Tab_LinkedTransItem.Text = "Item"
        Me.Tab_LinkedTransItem.UseVisualStyleBackColor = True
        '
        'Grd_LinkedTransItemM
        '
        Me.Grd_LinkedTransItemM.AllowUserToAddRows = False
        Me.Grd_LinkedTransItemM.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransItemM.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransItemM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_LinkedTransItemM.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransItemM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransItemM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransItemM.Location = New System.Drawing.Point(0, 0)
        Me.Grd_LinkedTransItemM.MultiSelect = False
        Me.Grd_LinkedTransItemM.Name = "Grd_LinkedTransItemM"
        Me.Grd_LinkedTransItemM.ReadOnly = True
        Me.Grd_LinkedTransItemM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransItemM.Size = New System.Drawing.Size(435, 402)
        Me.Grd_LinkedTransItemM.TabIndex = 197
        '
        'Grd_LinkedTransItemD
        '
        Me.Grd_LinkedTransItemD.AllowUserToAddRows = False
        Me.Grd_LinkedTransItemD.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransItemD.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransItemD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    End Sub

End Class
