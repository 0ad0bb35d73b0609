Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(106, 17)
        Me.Label30.TabIndex = 192
        Me.Label30.Text = "Disc. Ledger A/c."
        '
        'SlcMultiCombo_ContraDiscountLedger
        '
        Me.SlcMultiCombo_ContraDiscountLedger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraDiscountLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraDiscountLedger.Location = New System.Drawing.Point(115, 3)
        Me.SlcMultiCombo_ContraDiscountLedger.MyId = ""
        Me.SlcMultiCombo_ContraDiscountLedger.MyText = ""
        Me.SlcMultiCombo_ContraDiscountLedger.Name = "SlcMultiCombo_ContraDiscountLedger"
        Me.SlcMultiCombo_ContraDiscountLedger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraDiscountLedger.TabIndex = 193
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.Controls.Add(Me.Label33, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.SlcMultiCombo_ContraFreightLedger, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 35)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(408, 26)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(3, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(119, 17)
        Me.Label33.TabIndex = 192
        Me.Label33.Text = "Freight Ledger A/c."
        '
        'SlcMultiCombo_ContraFreightLedger
        '
        Me.SlcMultiCombo_ContraFreightLedger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraFreightLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraFreightLedger.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_ContraFreightLedger.MyId = ""
        Me.SlcMultiCombo_ContraFreightLedger.MyText = ""
        Me.SlcMultiCombo_ContraFreightLedger.Name = "SlcMultiCombo_ContraFreightLedger"
        Me.SlcMultiCombo_ContraFreightLedger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraFreightLedger.TabIndex = 193
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.Controls.Add(Me.Label34, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.SlcMultiCombo_ContraGst01Ledger, 1, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 67)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(410, 26)
        Me.TableLayoutPanel7.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label34.Location = New System.Drawing.Point(3, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(121, 17)
        Me.Label34.TabIndex = 192
        Me.Label34.Text = "GST-01 Ledger A/c."
        '
        'SlcMultiCombo_ContraGst01Ledger
        '
        Me.SlcMultiCombo_ContraGst01Ledger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraGst01Ledger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraGst01Ledger.Location = New System.Drawing.Point(130, 3)
        Me.SlcMultiCombo_ContraGst01Ledger.MyId = ""
        Me.SlcMultiCombo_ContraGst01Ledger.MyText = ""
        Me.SlcMultiCombo_ContraGst01Ledger.Name = "SlcMultiCombo_ContraGst01Ledger"
        Me.SlcMultiCombo_ContraGst01Ledger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraGst01Ledger.TabIndex = 193
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.Controls.Add(Me.Label35, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.SlcMultiCombo_ContraGst02Ledger, 1, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 99)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(410, 26)
        Me.TableLayoutPanel8.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(3, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(121, 17)
        Me.Label35.TabIndex = 192
        Me.Label35.Text = "GST-02 Ledger A/c."
        '
        'SlcMultiCombo_ContraGst02Ledger
        '
        Me.SlcMultiCombo_ContraGst02Ledger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraGst02Ledger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraGst02Ledger.Location = New System.Drawing.Point(130, 3)
        Me.SlcMultiCombo_ContraGst02Ledger.MyId = ""
        Me.SlcMultiCombo_ContraGst02Ledger.MyText = ""
        Me.SlcMultiCombo_ContraGst02Ledger.Name = "SlcMultiCombo_ContraGst02Ledger"
        Me.SlcMultiCombo_ContraGst02Ledger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraGst02Ledger.TabIndex = 193
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.Controls.Add(Me.Label36, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.SlcMultiCombo_ContraWht01Ledger, 1, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 131)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(415, 26)
        Me.TableLayoutPanel9.TabIndex = 4
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label36.Location = New System.Drawing.Point(3, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(126, 17)
        Me.Label36.TabIndex = 192
        Me.Label36.Text = "WHT-01 Ledger A/c."
        '
        'SlcMultiCombo_ContraWht01Ledger
        '
        Me.SlcMultiCombo_ContraWht01Ledger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraWht01Ledger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraWht01Ledger.Location = New System.Drawing.Point(135, 3)
        Me.SlcMultiCombo_ContraWht01Ledger.MyId = ""
        Me.SlcMultiCombo_ContraWht01Ledger.MyText = ""
        Me.SlcMultiCombo_ContraWht01Ledger.Name = "SlcMultiCombo_ContraWht01Ledger"
        Me.SlcMultiCombo_ContraWht01Ledger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraWht01Ledger.TabIndex = 193
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.AutoSize = True
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel11.Controls.Add(Me.Label42, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.SlcMultiCombo_ContraTransportLedger, 1, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(3, 163)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(424, 26)
        Me.TableLayoutPanel11.TabIndex = 5
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Location = New System.Drawing.Point(3, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(135, 17)
        Me.Label42.TabIndex = 192
        Me.Label42.Text = "Transport Ledger A/c."
        '
        'SlcMultiCombo_ContraTransportLedger
        '
        Me.SlcMultiCombo_ContraTransportLedger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraTransportLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraTransportLedger.Location = New System.Drawing.Point(144, 3)
        Me.SlcMultiCombo_ContraTransportLedger.MyId = ""
        Me.SlcMultiCombo_ContraTransportLedger.MyText = ""
        Me.SlcMultiCombo_ContraTransportLedger.Name = "SlcMultiCombo_ContraTransportLedger"
        Me.SlcMultiCombo_ContraTransportLedger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraTransportLedger.TabIndex = 193
        '
        'Cmd_ConvertRefToDocNo
        '
        Me.Cmd_ConvertRefToDocNo.BackColor = System.Drawing.Color.Silver
        Me.Cmd_ConvertRefToDocNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ConvertRefToDocNo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ConvertRefToDocNo.ForeColor = System.Drawing.Color.Yellow
        Me.Cmd_ConvertRefToDocNo.Location = New System.Drawing.Point(3, 195)
        Me.Cmd_ConvertRefToDocNo.Name = "Cmd_ConvertRefToDocNo"
        Me.Cmd_ConvertRefToDocNo.Size = New System.Drawing.Size(165, 30)
        Me.Cmd_ConvertRefToDocNo.TabIndex = 13062
        Me.Cmd_ConvertRefToDocNo.Text = "Convert Ref. # to Doc #"
        Me.Cmd_ConvertRefToDocNo.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.AutoSize = True
        Me.TableLayoutPanel26.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel26.ColumnCount = 2
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel26.Controls.Add(Me.Label62, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.SlcMultiCombo_ZakatExpLedger, 1, 0)
        Me.TableLayoutPanel26.Location = New System.Drawing.Point(3, 231)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.RowCount = 1
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel26.Size = New System.Drawing.Size(427, 26)
        Me.TableLayoutPanel26.TabIndex = 13063
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label62.Location = New System.Drawing.Point(3, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(138, 17)
        Me.Label62.TabIndex = 192
        Me.Label62.Text = "Zakat Exp. Ledger A/c."
        '
        'SlcMultiCombo_ZakatExpLedger
        '
        Me.SlcMultiCombo_ZakatExpLedger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ZakatExpLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ZakatExpLedger.Location = New System.Drawing.Point(147, 3)
        Me.SlcMultiCombo_ZakatExpLedger.MyId = ""
        Me.SlcMultiCombo_ZakatExpLedger.MyText = ""
        Me.SlcMultiCombo_ZakatExpLedger.Name = "SlcMultiCombo_ZakatExpLedger"
        Me.SlcMultiCombo_ZakatExpLedger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ZakatExpLedger.TabIndex = 193
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.AutoSize = True
        Me.TableLayoutPanel27.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel27.ColumnCount = 2
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel27.Controls.Add(Me.Label63, 0, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.SlcMultiCombo_ZakatPayableLedger, 1, 0)
        Me.TableLayoutPanel27.Location = New System.Drawing.Point(3, 263)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.RowCount = 1
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel27.Size = New System.Drawing.Size(448, 26)
        Me.TableLayoutPanel27.TabIndex = 13064
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label63.Location = New System.Drawing.Point(3, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(159, 17)
        Me.Label63.TabIndex = 192
        Me.Label63.Text = "Zakat Payable Ledger A/c."
        '
        'SlcMultiCombo_ZakatPayableLedger
        '
        Me.SlcMultiCombo_ZakatPayableLedger.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ZakatPayableLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ZakatPayableLedger.Location = New System.Drawing.Point(168, 3)
        Me.SlcMultiCombo_ZakatPayableLedger.MyId = ""
        Me.SlcMultiCombo_ZakatPayableLedger.MyText = ""
        Me.SlcMultiCombo_ZakatPayableLedger.Name = "SlcMultiCombo_ZakatPayableLedger"
        Me.SlcMultiCombo_ZakatPayableLedger.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ZakatPayableLedger.TabIndex = 193
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_GainLedgerAccount)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_FixedLedgerAccount)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_JobLedgerAccount)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(33, 47)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(597, 101)
        Me.FlowLayoutPanel1.TabIndex = 196
        '
        'Tlp_GainLedgerAccount
        '
        Me.Tlp_GainLedgerAccount.AutoSize = True
        Me.Tlp_GainLedgerAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_GainLedgerAccount.ColumnCount = 2
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 450.0!))
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.Label29, 0, 0)
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.SlcMultiCombo_ContraGainLedgerAccount, 1, 0)
        Me.Tlp_GainLedgerAccount.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_GainLedgerAccount.Name = "Tlp_GainLedgerAccount"
        Me.Tlp_GainLedgerAccount.RowCount = 1
        Me.Tlp_GainLedgerAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_GainLedgerAccount.Size = New System.Drawing.Size(575, 26)
        Me.Tlp_GainLedgerAccount.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 23)
        Me.Label29.TabIndex = 192
        Me.Label29.Text = "Gain Ledger A/c."
        '
        'SlcMultiCombo_ContraGainLedgerAccount
        '
        Me.SlcMultiCombo_ContraGainLedgerAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraGainLedgerAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraGainLedgerAccount.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_ContraGainLedgerAccount.MyId = ""
        Me.SlcMultiCombo_ContraGainLedgerAccount.MyText = ""
        Me.SlcMultiCombo_ContraGainLedgerAccount.Name = "SlcMultiCombo_ContraGainLedgerAccount"
        Me.SlcMultiCombo_ContraGainLedgerAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraGainLedgerAccount.TabIndex = 193
        '
        'Tlp_FixedLedgerAccount
        '
        Me.Tlp_FixedLedgerAccount.AutoSize = True
        Me.Tlp_FixedLedgerAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FixedLedgerAccount.ColumnCount = 2
        Me.Tlp_FixedLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_FixedLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 450.0!))
        Me.Tlp_FixedLedgerAccount.Controls.Add(Me.Label32, 0, 0)
        Me.Tlp_FixedLedgerAccount.Controls.Add(Me.SlcMultiCombo_ContraFixedLedgerAccount, 1, 0)
        Me.Tlp_FixedLedgerAccount.Location = New System.Drawing.Point(3, 35)
        Me.Tlp_FixedLedgerAccount.Name = "Tlp_FixedLedgerAccount"
        Me.Tlp_FixedLedgerAccount.RowCount = 1
        Me.Tlp_FixedLedgerAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_FixedLedgerAccount.Size = New System.Drawing.Size(575, 26)
        Me.Tlp_FixedLedgerAccount.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(119, 17)
        Me.Label32.TabIndex = 192
        Me.Label32.Text = "Fixed Ledger A/c."
        '
        'SlcMultiCombo_ContraFixedLedgerAccount
        '
        Me.SlcMultiCombo_ContraFixedLedgerAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraFixedLedgerAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraFixedLedgerAccount.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_ContraFixedLedgerAccount.MyId = ""
        Me.SlcMultiCombo_ContraFixedLedgerAccount.MyText = ""
        Me.SlcMultiCombo_ContraFixedLedgerAccount.Name = "SlcMultiCombo_ContraFixedLedgerAccount"
        Me.SlcMultiCombo_ContraFixedLedgerAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraFixedLedgerAccount.TabIndex = 193
        '
        'Tlp_JobLedgerAccount
        '
        Me.Tlp_JobLedgerAccount.AutoSize = True
        Me.Tlp_JobLedgerAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_JobLedgerAccount.ColumnCount = 2
        Me.Tlp_JobLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_JobLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 450.0!))
        Me.Tlp_JobLedgerAccount.Controls.Add(Me.Label27, 0, 0)
        Me.Tlp_JobLedgerAccount.Controls.Add(Me.SlcMultiCombo_JobLedgerAccount, 1, 0)
        Me.Tlp_JobLedgerAccount.Location = New System.Drawing.Point(3, 67)
        Me.Tlp_JobLedgerAccount.Name = "Tlp_JobLedgerAccount"
        Me.Tlp_JobLedgerAccount.RowCount = 1
        Me.Tlp_JobLedgerAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_JobLedgerAccount.Size = New System.Drawing.Size(575, 26)
        Me.Tlp_JobLedgerAccount.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 17)
        Me.Label27.TabIndex = 192
        Me.Label27.Text = "Job Head of A/c."
        '
        'SlcMultiCombo_JobLedgerAccount
        '
        Me.SlcMultiCombo_JobLedgerAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_JobLedgerAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_JobLedgerAccount.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_JobLedgerAccount.MyId = ""
        Me.SlcMultiCombo_JobLedgerAccount.MyText = ""
        Me.SlcMultiCombo_JobLedgerAccount.Name = "SlcMultiCombo_JobLedgerAccount"
        Me.SlcMultiCombo_JobLedgerAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_JobLedgerAccount.TabIndex = 193
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(8, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 17)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "Contra Entry Method"
        '
        'Cmb_ContraEntryMethod
        '
        Me.Cmb_ContraEntryMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ContraEntryMethod.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ContraEntryMethod.FormattingEnabled = True
        Me.Cmb_ContraEntryMethod.Items.AddRange(New Object() {"1=Stock/Gain Ledger Accounts", "2=Fixed Ledger Account", "3=Job"})
        Me.Cmb_ContraEntryMethod.Location = New System.Drawing.Point(142, 16)
        Me.Cmb_ContraEntryMethod.Name = "Cmb_ContraEntryMethod"
        Me.Cmb_ContraEntryMethod.Size = New System.Drawing.Size(175, 25)
        Me.Cmb_ContraEntryMethod.TabIndex = 190
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(66, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 5007
        Me.Label4.Text = "Fiscal Year"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(480, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 5008
        Me.Label6.Text = "Company"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(151, 38)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_FiscalYear.TabIndex = 0
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(565, 38)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 1
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1300, 34)
        Me.Lbl_FormCaption.TabIndex = 13060
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(2, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13061
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Label37"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 17)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Label38"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(194, 20)
        Me.Label10.TabIndex = 190
        Me.Label10.Text = "Sub. Total (as per MRP)"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkOrange
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(3, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 25)
        Me.Label12.TabIndex = 191
        Me.Label12.Text = "Sub. Total (as per MRP)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Bw_PartyBalance
        '
        Me.Bw_PartyBalance.WorkerSupportsCancellation = True
        '
        'Tmr_BlinkObject
        '
        Me.Tmr_BlinkObject.Interval = 500
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 114.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 450.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label31, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(105, 17)
        Me.Label31.TabIndex = 192
        Me.Label31.Text = "Gain Ledger A/c."
        '
        'SlcMultiCombo3
        '
        Me.SlcMultiCombo3.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo3.Location = New System.Drawing.Point(117, 3)
        Me.SlcMultiCombo3.MyId = ""
        Me.SlcMultiCombo3.MyText = ""
        Me.SlcMultiCombo3.Name = "SlcMultiCombo3"
        Me.SlcMultiCombo3.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo3.TabIndex = 193
        '
        'Tmr_GridCellEnter
        '
        Me.Tmr_GridCellEnter.Interval = 500
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(104, 3)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(177, 22)
        Me.DateTimePicker1.TabIndex = 0
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label47.Location = New System.Drawing.Point(3, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(31, 13)
        Me.Label47.TabIndex = 164
        Me.Label47.Text = "Date"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(73, 3)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(277, 21)
        Me.ComboBox1.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 162
        Me.Label3.Text = "Table No."
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Button1, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.CheckBox1, 0, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(1791, 89)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(240, 36)
        Me.TableLayoutPanel10.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.DarkMagenta
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(110, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(127, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Show Results"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox1.Location = New System.Drawing.Point(25, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 19)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Compact"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel12.AutoSize = True
        Me.TableLayoutPanel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel12.ColumnCount = 6
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.Label64, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Label65, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.TextBox3, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.DateTimePicker2, 1, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.DateTimePicker3, 1, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.Label66, 2, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.ComboBox2, 2, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.Label67, 3, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.ComboBox3, 3, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.Label68, 4, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Label69, 5, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.ComboBox4, 4, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.ComboBox5, 5, 1)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(1794, 3)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 3
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(627, 83)
        Me.TableLayoutPanel12.TabIndex = 16
        '
        'Label64
        '
        Me.Label64.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Navy
        Me.Label64.Location = New System.Drawing.Point(123, 4)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(69, 17)
        Me.Label64.TabIndex = 13020
        Me.Label64.Text = "Expiry b/w"
        Me.Label64.Visible = False
        '
        'Label65
        '
        Me.Label65.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Navy
        Me.Label65.Location = New System.Drawing.Point(3, 4)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 17)
        Me.Label65.TabIndex = 13018
        Me.Label65.Text = "Serial"
        Me.Label65.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(3, 28)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(114, 25)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.Visible = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Checked = False
        Me.DateTimePicker2.CustomFormat = "MMM dd, yyyy"
        Me.DateTimePicker2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(123, 28)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowCheckBox = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(109, 25)
        Me.DateTimePicker2.TabIndex = 1
        Me.DateTimePicker2.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        Me.DateTimePicker2.Visible = False
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Checked = False
        Me.DateTimePicker3.CustomFormat = "MMM dd, yyyy"
        Me.DateTimePicker3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(123, 57)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowCheckBox = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(109, 25)
        Me.DateTimePicker3.TabIndex = 2
        Me.DateTimePicker3.Value = New Date(2013, 2, 23, 23, 59, 0, 0)
        Me.DateTimePicker3.Visible = False
        '
        'Label66
        '
        Me.Label66.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Navy
        Me.Label66.Location = New System.Drawing.Point(238, 4)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(46, 17)
        Me.Label66.TabIndex = 13023
        Me.Label66.Text = "Attribs"
        Me.Label66.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(238, 28)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(84, 25)
        Me.ComboBox2.TabIndex = 3
        Me.ComboBox2.Visible = False
        '
        'Label67
        '
        Me.Label67.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Navy
        Me.Label67.Location = New System.Drawing.Point(328, 4)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(46, 17)
        Me.Label67.TabIndex = 13028
        Me.Label67.Text = "Attribs"
        Me.Label67.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(328, 28)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(84, 25)
        Me.ComboBox3.TabIndex = 4
        Me.ComboBox3.Visible = False
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(418, 4)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(46, 17)
        Me.Label68.TabIndex = 13030
        Me.Label68.Text = "Attribs"
        Me.Label68.Visible = False
        '
        'Label69
        '
        Me.Label69.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Navy
        Me.Label69.Location = New System.Drawing.Point(508, 4)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(46, 17)
        Me.Label69.TabIndex = 13031
        Me.Label69.Text = "Attribs"
        Me.Label69.Visible = False
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(418, 28)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(84, 25)
        Me.ComboBox4.TabIndex = 5
        Me.ComboBox4.Visible = False
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(508, 28)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(116, 25)
        Me.ComboBox5.TabIndex = 6
        Me.ComboBox5.Visible = False
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.AutoSize = True
        Me.TableLayoutPanel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.TextBox4, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label70, 0, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(1405, 179)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(386, 30)
        Me.TableLayoutPanel13.TabIndex = 17
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(104, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(277, 25)
        Me.TextBox4.TabIndex = 9
        '
        'Label70
        '
        Me.Label70.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(3, 6)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(58, 17)
        Me.Label70.TabIndex = 192
        Me.Label70.Text = "Remarks"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.AutoSize = True
        Me.TableLayoutPanel17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel17.ColumnCount = 3
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel17.Controls.Add(Me.Label71, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.TextBox5, 2, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.TextBox6, 1, 0)
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(1405, 150)
        Me.TableLayoutPanel17.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 1
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(336, 29)
        Me.TableLayoutPanel17.TabIndex = 15
        '
        'Label71
        '
        Me.Label71.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label71.AutoSize = True

    End Sub

End Class
