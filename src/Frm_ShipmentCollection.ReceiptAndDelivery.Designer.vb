Partial Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_CourierCharges04_Charged, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_CourierCharges04, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_CourierCharges04_Diff, 2, 0)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(173, 153)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(284, 33)
        Me.TableLayoutPanel15.TabIndex = 23
        Me.TableLayoutPanel15.TabStop = True
        '
        'Txt_CourierCharges04_Charged
        '
        Me.Txt_CourierCharges04_Charged.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges04_Charged.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierCharges04_Charged.MaxLength = 250
        Me.Txt_CourierCharges04_Charged.Name = "Txt_CourierCharges04_Charged"
        Me.Txt_CourierCharges04_Charged.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges04_Charged.TabIndex = 21
        Me.Txt_CourierCharges04_Charged.TabStop = False
        Me.Txt_CourierCharges04_Charged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges04
        '
        Me.Txt_CourierCharges04.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges04.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierCharges04.MaxLength = 250
        Me.Txt_CourierCharges04.Name = "Txt_CourierCharges04"
        Me.Txt_CourierCharges04.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges04.TabIndex = 6
        Me.Txt_CourierCharges04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges04_Diff
        '
        Me.Txt_CourierCharges04_Diff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges04_Diff.Location = New System.Drawing.Point(193, 3)
        Me.Txt_CourierCharges04_Diff.MaxLength = 250
        Me.Txt_CourierCharges04_Diff.Name = "Txt_CourierCharges04_Diff"
        Me.Txt_CourierCharges04_Diff.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges04_Diff.TabIndex = 21
        Me.Txt_CourierCharges04_Diff.TabStop = False
        Me.Txt_CourierCharges04_Diff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.AutoSize = True
        Me.TableLayoutPanel14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel14.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel14.ColumnCount = 3
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_CourierCharges03_Charged, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_CourierCharges03_Diff, 2, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_CourierCharges03, 0, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(173, 114)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(284, 33)
        Me.TableLayoutPanel14.TabIndex = 22
        Me.TableLayoutPanel14.TabStop = True
        '
        'Txt_CourierCharges03_Charged
        '
        Me.Txt_CourierCharges03_Charged.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges03_Charged.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierCharges03_Charged.MaxLength = 250
        Me.Txt_CourierCharges03_Charged.Name = "Txt_CourierCharges03_Charged"
        Me.Txt_CourierCharges03_Charged.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges03_Charged.TabIndex = 21
        Me.Txt_CourierCharges03_Charged.TabStop = False
        Me.Txt_CourierCharges03_Charged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges03_Diff
        '
        Me.Txt_CourierCharges03_Diff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges03_Diff.Location = New System.Drawing.Point(193, 3)
        Me.Txt_CourierCharges03_Diff.MaxLength = 250
        Me.Txt_CourierCharges03_Diff.Name = "Txt_CourierCharges03_Diff"
        Me.Txt_CourierCharges03_Diff.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges03_Diff.TabIndex = 21
        Me.Txt_CourierCharges03_Diff.TabStop = False
        Me.Txt_CourierCharges03_Diff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges03
        '
        Me.Txt_CourierCharges03.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges03.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierCharges03.MaxLength = 250
        Me.Txt_CourierCharges03.Name = "Txt_CourierCharges03"
        Me.Txt_CourierCharges03.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges03.TabIndex = 5
        Me.Txt_CourierCharges03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.AutoSize = True
        Me.TableLayoutPanel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel13.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel13.ColumnCount = 3
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel13.Controls.Add(Me.Txt_CourierCharges02_Charged, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Txt_CourierCharges02_Diff, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Txt_CourierCharges02, 0, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(173, 75)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(284, 33)
        Me.TableLayoutPanel13.TabIndex = 21
        Me.TableLayoutPanel13.TabStop = True
        '
        'Txt_CourierCharges02_Charged
        '
        Me.Txt_CourierCharges02_Charged.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges02_Charged.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierCharges02_Charged.MaxLength = 250
        Me.Txt_CourierCharges02_Charged.Name = "Txt_CourierCharges02_Charged"
        Me.Txt_CourierCharges02_Charged.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges02_Charged.TabIndex = 21
        Me.Txt_CourierCharges02_Charged.TabStop = False
        Me.Txt_CourierCharges02_Charged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges02_Diff
        '
        Me.Txt_CourierCharges02_Diff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges02_Diff.Location = New System.Drawing.Point(193, 3)
        Me.Txt_CourierCharges02_Diff.MaxLength = 250
        Me.Txt_CourierCharges02_Diff.Name = "Txt_CourierCharges02_Diff"
        Me.Txt_CourierCharges02_Diff.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges02_Diff.TabIndex = 21
        Me.Txt_CourierCharges02_Diff.TabStop = False
        Me.Txt_CourierCharges02_Diff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges02
        '
        Me.Txt_CourierCharges02.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges02.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierCharges02.MaxLength = 250
        Me.Txt_CourierCharges02.Name = "Txt_CourierCharges02"
        Me.Txt_CourierCharges02.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges02.TabIndex = 4
        Me.Txt_CourierCharges02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Txt_CourierBalance, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Txt_CourierBalanceDebitCredit, 1, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(173, 231)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(205, 33)
        Me.TableLayoutPanel10.TabIndex = 19
        Me.TableLayoutPanel10.TabStop = True
        '
        'Txt_CourierBalance
        '
        Me.Txt_CourierBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierBalance.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierBalance.MaxLength = 250
        Me.Txt_CourierBalance.Name = "Txt_CourierBalance"
        Me.Txt_CourierBalance.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierBalance.TabIndex = 0
        Me.Txt_CourierBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierBalanceDebitCredit
        '
        Me.Txt_CourierBalanceDebitCredit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CourierBalanceDebitCredit.AutoSize = True
        Me.Txt_CourierBalanceDebitCredit.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CourierBalanceDebitCredit.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CourierBalanceDebitCredit.Location = New System.Drawing.Point(98, 6)
        Me.Txt_CourierBalanceDebitCredit.Name = "Txt_CourierBalanceDebitCredit"
        Me.Txt_CourierBalanceDebitCredit.Size = New System.Drawing.Size(92, 20)
        Me.Txt_CourierBalanceDebitCredit.TabIndex = 13019
        Me.Txt_CourierBalanceDebitCredit.Text = "Debit/Credit"
        Me.Txt_CourierBalanceDebitCredit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(3, 237)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 20)
        Me.Label1.TabIndex = 13017
        Me.Label1.Text = "Courier Balance"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label29.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label29.Location = New System.Drawing.Point(3, 198)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(151, 20)
        Me.Label29.TabIndex = 13018
        Me.Label29.Text = "Total Courier Charges"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label35.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label35.Location = New System.Drawing.Point(3, 159)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(109, 20)
        Me.Label35.TabIndex = 13018
        Me.Label35.Text = "Return Charges"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label36.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label36.Location = New System.Drawing.Point(3, 120)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 20)
        Me.Label36.TabIndex = 13018
        Me.Label36.Text = "GST"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label38.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label38.Location = New System.Drawing.Point(3, 81)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(106, 20)
        Me.Label38.TabIndex = 13018
        Me.Label38.Text = "Fuel Surcharge"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label39.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label39.Location = New System.Drawing.Point(3, 42)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(129, 20)
        Me.Label39.TabIndex = 13017
        Me.Label39.Text = "Shipment Charges"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label63, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Cmd_receipt_slip_link, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label68, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label69, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel26, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel25, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(945, 276)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(460, 104)
        Me.TableLayoutPanel5.TabIndex = 6
        Me.TableLayoutPanel5.TabStop = True
        '
        'Label63
        '
        Me.Label63.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label63.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label63.Location = New System.Drawing.Point(3, 76)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(155, 20)
        Me.Label63.TabIndex = 13018
        Me.Label63.Text = "Chq Detail / Summary"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_receipt_slip_link
        '
        Me.Cmd_receipt_slip_link.BackColor = System.Drawing.Color.Orange
        Me.Cmd_receipt_slip_link.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_receipt_slip_link.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Cmd_receipt_slip_link.ForeColor = System.Drawing.Color.White
        Me.Cmd_receipt_slip_link.Location = New System.Drawing.Point(173, 71)
        Me.Cmd_receipt_slip_link.Name = "Cmd_receipt_slip_link"
        Me.Cmd_receipt_slip_link.Size = New System.Drawing.Size(280, 30)
        Me.Cmd_receipt_slip_link.TabIndex = 13080
        Me.Cmd_receipt_slip_link.Text = "Show Chq. Detail / Summary"
        Me.Cmd_receipt_slip_link.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label68.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label68.Location = New System.Drawing.Point(3, 7)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(148, 20)
        Me.Label68.TabIndex = 13016
        Me.Label68.Text = "Receipt Status / Msg."
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label69.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label69.Location = New System.Drawing.Point(3, 41)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(123, 20)
        Me.Label69.TabIndex = 13018
        Me.Label69.Text = "Invoice Chq.#/Dt."
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.AutoSize = True
        Me.TableLayoutPanel26.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel26.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel26.ColumnCount = 3
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel26.Controls.Add(Me.txt_receipt_invoice_cheque_no, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.txt_receipt_invoice_cheque_date, 1, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.txt_receipt_payment_method, 2, 0)
        Me.TableLayoutPanel26.Location = New System.Drawing.Point(173, 37)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.RowCount = 1
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel26.Size = New System.Drawing.Size(284, 28)
        Me.TableLayoutPanel26.TabIndex = 22
        Me.TableLayoutPanel26.TabStop = True
        '
        'txt_receipt_invoice_cheque_no
        '
        Me.txt_receipt_invoice_cheque_no.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt_receipt_invoice_cheque_no.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt_receipt_invoice_cheque_no.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txt_receipt_invoice_cheque_no.Location = New System.Drawing.Point(3, 0)
        Me.txt_receipt_invoice_cheque_no.Name = "txt_receipt_invoice_cheque_no"
        Me.txt_receipt_invoice_cheque_no.Size = New System.Drawing.Size(89, 28)
        Me.txt_receipt_invoice_cheque_no.TabIndex = 13021
        Me.txt_receipt_invoice_cheque_no.Text = "-"
        Me.txt_receipt_invoice_cheque_no.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_receipt_invoice_cheque_date
        '
        Me.txt_receipt_invoice_cheque_date.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt_receipt_invoice_cheque_date.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt_receipt_invoice_cheque_date.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txt_receipt_invoice_cheque_date.Location = New System.Drawing.Point(98, 0)
        Me.txt_receipt_invoice_cheque_date.Name = "txt_receipt_invoice_cheque_date"
        Me.txt_receipt_invoice_cheque_date.Size = New System.Drawing.Size(89, 28)
        Me.txt_receipt_invoice_cheque_date.TabIndex = 13020
        Me.txt_receipt_invoice_cheque_date.Text = "-"
        Me.txt_receipt_invoice_cheque_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_receipt_payment_method
        '
        Me.txt_receipt_payment_method.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt_receipt_payment_method.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt_receipt_payment_method.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txt_receipt_payment_method.Location = New System.Drawing.Point(193, 0)
        Me.txt_receipt_payment_method.Name = "txt_receipt_payment_method"
        Me.txt_receipt_payment_method.Size = New System.Drawing.Size(89, 28)
        Me.txt_receipt_payment_method.TabIndex = 13019
        Me.txt_receipt_payment_method.Text = "-"
        Me.txt_receipt_payment_method.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.AutoSize = True
        Me.TableLayoutPanel25.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel25.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel25.ColumnCount = 2
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel25.Controls.Add(Me.txt_receipt_status, 0, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.txt_receipt_message, 1, 0)
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(173, 3)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 1
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(190, 28)
        Me.TableLayoutPanel25.TabIndex = 21
        Me.TableLayoutPanel25.TabStop = True
        '
        'txt_receipt_status
        '
        Me.txt_receipt_status.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt_receipt_status.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt_receipt_status.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txt_receipt_status.Location = New System.Drawing.Point(3, 0)
        Me.txt_receipt_status.Name = "txt_receipt_status"
        Me.txt_receipt_status.Size = New System.Drawing.Size(89, 28)
        Me.txt_receipt_status.TabIndex = 13017
        Me.txt_receipt_status.Text = "-"
        Me.txt_receipt_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_receipt_message
        '
        Me.txt_receipt_message.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt_receipt_message.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt_receipt_message.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txt_receipt_message.Location = New System.Drawing.Point(98, 0)
        Me.txt_receipt_message.Name = "txt_receipt_message"
        Me.txt_receipt_message.Size = New System.Drawing.Size(89, 28)
        Me.txt_receipt_message.TabIndex = 13018
        Me.txt_receipt_message.Text = "-"
        Me.txt_receipt_message.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.AutoSize = True
        Me.TableLayoutPanel24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel24.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel24.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel24.ColumnCount = 2
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 124.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 349.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel24.Controls.Add(Me.Label46, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.Txt_TrackingDetail, 1, 1)
        Me.TableLayoutPanel24.Controls.Add(Me.Txt_DeliveryStatus, 1, 0)
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(945, 386)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 2
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(476, 50)
        Me.TableLayoutPanel24.TabIndex = 8
        Me.TableLayoutPanel24.TabStop = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(4, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 20)
        Me.Label3.TabIndex = 13006
        Me.Label3.Text = "Tracking Detail"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label46.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label46.Location = New System.Drawing.Point(4, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 20)
        Me.Label46.TabIndex = 13016
        Me.Label46.Text = "Delivery Status"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TrackingDetail
        '
        Me.Txt_TrackingDetail.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_TrackingDetail.AutoSize = True
        Me.Txt_TrackingDetail.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Txt_TrackingDetail.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_TrackingDetail.Location = New System.Drawing.Point(129, 31)
        Me.Txt_TrackingDetail.Name = "Txt_TrackingDetail"
        Me.Txt_TrackingDetail.Size = New System.Drawing.Size(12, 15)
        Me.Txt_TrackingDetail.TabIndex = 13022
        Me.Txt_TrackingDetail.Text = "-"
        Me.Txt_TrackingDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DeliveryStatus
        '
        Me.Txt_DeliveryStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DeliveryStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_DeliveryStatus.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_DeliveryStatus.Location = New System.Drawing.Point(129, 1)
        Me.Txt_DeliveryStatus.Name = "Txt_DeliveryStatus"
        Me.Txt_DeliveryStatus.Size = New System.Drawing.Size(330, 27)
        Me.Txt_DeliveryStatus.TabIndex = 13023
        Me.Txt_DeliveryStatus.Text = "-"
        Me.Txt_DeliveryStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlp_OurInvoice
        '
        Me.tlp_OurInvoice.AutoSize = True
        Me.tlp_OurInvoice.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlp_OurInvoice.BackColor = System.Drawing.Color.White
        Me.tlp_OurInvoice.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlp_OurInvoice.ColumnCount = 2
        Me.tlp_OurInvoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 124.0!))
        Me.tlp_OurInvoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 349.0!))
        Me.tlp_OurInvoice.Controls.Add(Me.Label10, 0, 1)
        Me.tlp_OurInvoice.Controls.Add(Me.Label15, 0, 0)
        Me.tlp_OurInvoice.Controls.Add(Me.Txt_OurInvoiceDated, 1, 1)
        Me.tlp_OurInvoice.Controls.Add(Me.Txt_OurInvoiceNo, 1, 0)
        Me.tlp_OurInvoice.Location = New System.Drawing.Point(945, 442)
        Me.tlp_OurInvoice.Name = "tlp_OurInvoice"
        Me.tlp_OurInvoice.RowCount = 2
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_OurInvoice.Size = New System.Drawing.Size(476, 50)
        Me.tlp_OurInvoice.TabIndex = 9
        Me.tlp_OurInvoice.TabStop = True
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(4, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 20)
        Me.Label10.TabIndex = 13006
        Me.Label10.Text = "Invoice Dated"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label15.Location = New System.Drawing.Point(4, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 20)
        Me.Label15.TabIndex = 13016
        Me.Label15.Text = "Our Invoice No."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_OurInvoiceDated
        '
        Me.Txt_OurInvoiceDated.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_OurInvoiceDated.AutoSize = True
        Me.Txt_OurInvoiceDated.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Txt_OurInvoiceDated.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_OurInvoiceDated.Location = New System.Drawing.Point(129, 31)
        Me.Txt_OurInvoiceDated.Name = "Txt_OurInvoiceDated"
        Me.Txt_OurInvoiceDated.Size = New System.Drawing.Size(12, 15)
        Me.Txt_OurInvoiceDated.TabIndex = 13022
        Me.Txt_OurInvoiceDated.Text = "-"
        Me.Txt_OurInvoiceDated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_OurInvoiceNo
        '
        Me.Txt_OurInvoiceNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_OurInvoiceNo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_OurInvoiceNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_OurInvoiceNo.Location = New System.Drawing.Point(129, 1)
        Me.Txt_OurInvoiceNo.Name = "Txt_OurInvoiceNo"
        Me.Txt_OurInvoiceNo.Size = New System.Drawing.Size(330, 27)
        Me.Txt_OurInvoiceNo.TabIndex = 13023
        Me.Txt_OurInvoiceNo.Text = "-"
        Me.Txt_OurInvoiceNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.FlowLayoutPanel2)
        Me.Tab_mainList.Controls.Add(Me.Panel_DeliveryStatus)
        Me.Tab_mainList.Controls.Add(Me.Panel_ShipmentType)
        Me.Tab_mainList.Controls.Add(Me.tb_ResultActions)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1932, 840)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_DelStatus)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_DelStatus_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel6)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel28)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel27)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(10, 6)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(422, 590)
        Me.FlowLayoutPanel2.TabIndex = 13046
        '
        'Tlp_DelStatus
        '
        Me.Tlp_DelStatus.AutoSize = True
        Me.Tlp_DelStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DelStatus.ColumnCount = 3
        Me.Tlp_DelStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_DelStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_DelStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_DelStatus.Controls.Add(Me.Lbl_DelStatus, 0, 0)
        Me.Tlp_DelStatus.Controls.Add(Me.SlcMultiCombo_DelStatus, 1, 0)
        Me.Tlp_DelStatus.Controls.Add(Me.Pic_DelStatus, 2, 0)
        Me.Tlp_DelStatus.Location = New System.Drawing.Point(0, 347)
        Me.Tlp_DelStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DelStatus.Name = "Tlp_DelStatus"
        Me.Tlp_DelStatus.RowCount = 1
        Me.Tlp_DelStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_DelStatus.Size = New System.Drawing.Size(422, 30)
        Me.Tlp_DelStatus.TabIndex = 240
        '
        'Lbl_DelStatus
        '
        Me.Lbl_DelStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DelStatus.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DelStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DelStatus.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DelStatus.Location = New System.Drawing.Point(3, 5)
        Me.Lbl_DelStatus.Name = "Lbl_DelStatus"
        Me.Lbl_DelStatus.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_DelStatus.TabIndex = 188
        Me.Lbl_DelStatus.Text = "Delivery Status"
        '
        'SlcMultiCombo_DelStatus
        '
        Me.SlcMultiCombo_DelStatus.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_DelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_DelStatus.Location = New System.Drawing.Point(116, 3)
        Me.SlcMultiCombo_DelStatus.MyId = ""
        Me.SlcMultiCombo_DelStatus.MyText = ""
        Me.SlcMultiCombo_DelStatus.Name = "SlcMultiCombo_DelStatus"
        Me.SlcMultiCombo_DelStatus.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_DelStatus.TabIndex = 10
        '
        'Pic_DelStatus
        '
        Me.Pic_DelStatus.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_DelStatus.Location = New System.Drawing.Point(400, 3)
        Me.Pic_DelStatus.Name = "Pic_DelStatus"
        Me.Pic_DelStatus.Size = New System.Drawing.Size(19, 20)
        Me.Pic_DelStatus.TabIndex = 13023
        Me.Pic_DelStatus.TabStop = False
        '
        'Tlp_DelStatus_n
        '
        Me.Tlp_DelStatus_n.AutoSize = True
        Me.Tlp_DelStatus_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DelStatus_n.ColumnCount = 3
        Me.Tlp_DelStatus_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_DelStatus_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_DelStatus_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_DelStatus_n.Controls.Add(Me.Lbl_DelStatus_n, 0, 0)
        Me.Tlp_DelStatus_n.Controls.Add(Me.Txt_DelStatus_n, 1, 0)
        Me.Tlp_DelStatus_n.Controls.Add(Me.Lst_DelStatus_n, 1, 1)
        Me.Tlp_DelStatus_n.Controls.Add(Me.Pic_DelStatus_n, 2, 0)
        Me.Tlp_DelStatus_n.Location = New System.Drawing.Point(0, 377)
        Me.Tlp_DelStatus_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DelStatus_n.Name = "Tlp_DelStatus_n"
        Me.Tlp_DelStatus_n.RowCount = 2
        Me.Tlp_DelStatus_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_DelStatus_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_DelStatus_n.Size = New System.Drawing.Size(422, 111)
        Me.Tlp_DelStatus_n.TabIndex = 241
        Me.Tlp_DelStatus_n.Visible = False
        '
        'Lbl_DelStatus_n
        '
        Me.Lbl_DelStatus_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DelStatus_n.AutoSize = True
        Me.Lbl_DelStatus_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DelStatus_n.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DelStatus_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DelStatus_n.Location = New System.Drawing.Point(3, 1)
        Me.Lbl_DelStatus_n.Name = "Lbl_DelStatus_n"
        Me.Lbl_DelStatus_n.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_DelStatus_n.TabIndex = 13013
        Me.Lbl_DelStatus_n.Text = "Delivery Status"
        '
        'Txt_DelStatus_n
        '
        Me.Txt_DelStatus_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DelStatus_n.Location = New System.Drawing.Point(113, 0)
        Me.Txt_DelStatus_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_DelStatus_n.Name = "Txt_DelStatus_n"
        Me.Txt_DelStatus_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_DelStatus_n.TabIndex = 0
        '
        'Lst_DelStatus_n
        '
        Me.Lst_DelStatus_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_DelStatus_n.FormattingEnabled = True
        Me.Lst_DelStatus_n.Location = New System.Drawing.Point(113, 22)
        Me.Lst_DelStatus_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_DelStatus_n.Name = "Lst_DelStatus_n"
        Me.Lst_DelStatus_n.Size = New System.Drawing.Size(284, 89)
        Me.Lst_DelStatus_n.TabIndex = 1
        '
        'Pic_DelStatus_n
        '
        Me.Pic_DelStatus_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_DelStatus_n.Location = New System.Drawing.Point(400, 3)
        Me.Pic_DelStatus_n.Name = "Pic_DelStatus_n"
        Me.Pic_DelStatus_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_DelStatus_n.TabIndex = 13022
        Me.Pic_DelStatus_n.TabStop = False
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label45, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.SlcMultiCombo_ChqNo, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 488)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(422, 30)
        Me.TableLayoutPanel6.TabIndex = 242
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(3, 5)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(107, 20)
        Me.Label45.TabIndex = 188
        Me.Label45.Text = "Chq. #"
        '
        'SlcMultiCombo_ChqNo
        '
        Me.SlcMultiCombo_ChqNo.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ChqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ChqNo.Location = New System.Drawing.Point(116, 3)
        Me.SlcMultiCombo_ChqNo.MyId = ""
        Me.SlcMultiCombo_ChqNo.MyText = ""
        Me.SlcMultiCombo_ChqNo.Name = "SlcMultiCombo_ChqNo"
        Me.SlcMultiCombo_ChqNo.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ChqNo.TabIndex = 10
        '
        'TableLayoutPanel28
        '
        Me.TableLayoutPanel28.AutoSize = True
        Me.TableLayoutPanel28.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel28.ColumnCount = 3
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel28.Controls.Add(Me.Cmb_ChqRcvdFromCourier, 1, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel28.Location = New System.Drawing.Point(0, 518)
        Me.TableLayoutPanel28.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        Me.TableLayoutPanel28.RowCount = 1
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel28.Size = New System.Drawing.Size(422, 34)
        Me.TableLayoutPanel28.TabIndex = 13047
        '
        'Cmb_ChqRcvdFromCourier
        '
        Me.Cmb_ChqRcvdFromCourier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ChqRcvdFromCourier.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChqRcvdFromCourier.FormattingEnabled = True
        Me.Cmb_ChqRcvdFromCourier.Items.AddRange(New Object() {"- ALL -", "Received Only"})
        Me.Cmb_ChqRcvdFromCourier.Location = New System.Drawing.Point(116, 3)
        Me.Cmb_ChqRcvdFromCourier.Name = "Cmb_ChqRcvdFromCourier"
        Me.Cmb_ChqRcvdFromCourier.Size = New System.Drawing.Size(278, 28)
        Me.Cmb_ChqRcvdFromCourier.TabIndex = 13048
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(3, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 20)
        Me.Label17.TabIndex = 188
        Me.Label17.Text = "Received Chq"
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel27.AutoSize = True
        Me.TableLayoutPanel27.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel27.ColumnCount = 2
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel27.Controls.Add(Me.Cmd_ShowResults, 0, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.Cmd_PrintResults, 1, 0)
        Me.TableLayoutPanel27.Location = New System.Drawing.Point(156, 552)
        Me.TableLayoutPanel27.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.RowCount = 1
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel27.Size = New System.Drawing.Size(266, 38)
        Me.TableLayoutPanel27.TabIndex = 243
        '
        'Panel_DeliveryStatus
        '
        Me.Panel_DeliveryStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_DeliveryStatus.Controls.Add(Me.Cmb_ChangeDeliveryStatus)
    End Sub

End Class
