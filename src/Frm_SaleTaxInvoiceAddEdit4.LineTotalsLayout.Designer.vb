Partial Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        
        '
        'Cmd_SaveNew
        '
        Me.Cmd_SaveNew.Location = New System.Drawing.Point(94, 0)
        Me.Cmd_SaveNew.Name = "Cmd_SaveNew"
        Me.Cmd_SaveNew.Size = New System.Drawing.Size(94, 28)
        Me.Cmd_SaveNew.TabIndex = 3
        Me.Cmd_SaveNew.Text = "Save && &New"
        Me.Cmd_SaveNew.UseVisualStyleBackColor = False
        '
        'Lbl_Id
        '
        Me.Lbl_Id.AutoSize = True
        Me.Lbl_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Id.Location = New System.Drawing.Point(122, 386)
        Me.Lbl_Id.Name = "Lbl_Id"
        Me.Lbl_Id.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Id.TabIndex = 212
        Me.Lbl_Id.Text = "Lbl_Id"
        Me.Lbl_Id.Visible = False
        '
        'Panel_SaveCancel
        '
        Me.Panel_SaveCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_SaveCancel.AutoSize = True
        Me.Panel_SaveCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_Save)
        Me.Panel_SaveCancel.Controls.Add(Me.Cancel)
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_SaveNew)
        Me.Panel_SaveCancel.Location = New System.Drawing.Point(1192, 805)
        Me.Panel_SaveCancel.Name = "Panel_SaveCancel"
        Me.Panel_SaveCancel.Size = New System.Drawing.Size(285, 31)
        Me.Panel_SaveCancel.TabIndex = 8
        '
        'Grd_RecentTransactions
        '
        Me.Grd_RecentTransactions.AllowUserToAddRows = False
        Me.Grd_RecentTransactions.AllowUserToDeleteRows = False
        Me.Grd_RecentTransactions.AllowUserToResizeColumns = False
        Me.Grd_RecentTransactions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Grd_RecentTransactions.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_RecentTransactions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RecentTransactions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_RecentTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_RecentTransactions.DefaultCellStyle = DataGridViewCellStyle8
        Me.Grd_RecentTransactions.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_RecentTransactions.GridColor = System.Drawing.Color.White
        Me.Grd_RecentTransactions.Location = New System.Drawing.Point(-46, 2351)
        Me.Grd_RecentTransactions.MultiSelect = False
        Me.Grd_RecentTransactions.Name = "Grd_RecentTransactions"
        Me.Grd_RecentTransactions.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RecentTransactions.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_RecentTransactions.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_RecentTransactions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_RecentTransactions.ShowCellErrors = False
        Me.Grd_RecentTransactions.ShowEditingIcon = False
        Me.Grd_RecentTransactions.ShowRowErrors = False
        Me.Grd_RecentTransactions.Size = New System.Drawing.Size(784, 153)
        Me.Grd_RecentTransactions.TabIndex = 213
        Me.Grd_RecentTransactions.Visible = False
        '
        'Tlp_Totals
        '
        Me.Tlp_Totals.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tlp_Totals.AutoSize = True
        Me.Tlp_Totals.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Totals.ColumnCount = 8
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Totals.Controls.Add(Me.Txt_Disc2Value, 6, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Disc2Value, 5, 5)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Disc2Percent, 4, 5)
        Me.Tlp_Totals.Controls.Add(Me.Label12, 3, 5)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Disc2OnRate, 2, 5)
        Me.Tlp_Totals.Controls.Add(Me.Label11, 1, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Shipment, 2, 16)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterIbft, 6, 20)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterIbft, 5, 20)
        Me.Tlp_Totals.Controls.Add(Me.Txt_IbftValue, 6, 19)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_IbftValue, 5, 19)
        Me.Tlp_Totals.Controls.Add(Me.Txt_IbftPercent, 4, 19)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_IbftPercent, 2, 19)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterGstOnShipment, 6, 18)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterGstOnShipment, 5, 18)
        Me.Tlp_Totals.Controls.Add(Me.Txt_GstOnShipmentValue, 6, 17)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_GstOnShipmentValue, 5, 17)
        Me.Tlp_Totals.Controls.Add(Me.Txt_GstOnShipmentPercent, 4, 17)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_GstOnShipmentPercent, 2, 17)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterComm, 6, 15)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterComm, 5, 15)
        Me.Tlp_Totals.Controls.Add(Me.Txt_CommValue, 6, 14)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_CommValue, 5, 14)
        Me.Tlp_Totals.Controls.Add(Me.Txt_CommPercent, 4, 14)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Commission, 2, 14)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Disc2Percent, 0, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByCount, 2, 9)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByWeight, 2, 8)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByCountValue, 5, 9)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByCountValue, 6, 9)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByWeightValue, 6, 8)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByCountMultiplier, 4, 9)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByWeightMultiplier, 4, 8)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotal, 6, 0)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotal, 5, 0)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterSoleDisc, 6, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterDistDisc, 6, 2)
        Me.Tlp_Totals.Controls.Add(Me.Label6, 5, 3)
        Me.Tlp_Totals.Controls.Add(Me.Label5, 5, 2)
        Me.Tlp_Totals.Controls.Add(Me.Txt_SoleDisc, 2, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DistDisc, 2, 2)
        Me.Tlp_Totals.Controls.Add(Me.Label4, 0, 3)
        Me.Tlp_Totals.Controls.Add(Me.Label3, 0, 2)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Wht1Value, 6, 12)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Wht1Value, 5, 12)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Wht1Percent, 4, 12)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Wht1Percent, 2, 12)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TradeOffer, 2, 1)
        Me.Tlp_Totals.Controls.Add(Me.lbl_LineTotalBeforeDiscount, 5, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterTradeOffer, 6, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxPercent, 4, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscValue, 6, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxValue, 5, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxValue, 6, 7)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalBeforeTax, 5, 6)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterDiscount, 6, 6)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_DiscValue, 5, 4)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Tax2Value, 6, 10)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Tax2Value, 5, 10)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Tax2Percent, 4, 10)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Tax2Percent, 2, 10)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TradeOffer, 0, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterWHT, 6, 13)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterTax, 6, 11)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterWHT, 5, 13)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalBeforeWht, 5, 11)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxPercent, 2, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscPercent, 4, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_DiscPercent, 0, 4)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscPerPc, 2, 4)
        Me.Tlp_Totals.Controls.Add(Me.Label1, 3, 4)
        Me.Tlp_Totals.Controls.Add(Me.Label2, 1, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByWeightValue, 5, 8)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Shipment, 6, 16)
        Me.Tlp_Totals.Location = New System.Drawing.Point(1076, 0)
        Me.Tlp_Totals.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Totals.Name = "Tlp_Totals"
        Me.Tlp_Totals.RowCount = 21
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.Size = New System.Drawing.Size(517, 562)
        Me.Tlp_Totals.TabIndex = 6
        '
        'Txt_Disc2Value
        '
        Me.Txt_Disc2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Disc2Value.Location = New System.Drawing.Point(370, 133)
        Me.Txt_Disc2Value.Name = "Txt_Disc2Value"
        Me.Txt_Disc2Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Disc2Value.TabIndex = 5
        Me.Txt_Disc2Value.TabStop = False
        Me.Txt_Disc2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Disc2Value
        '
        Me.Lbl_Disc2Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Disc2Value.AutoSize = True
        Me.Lbl_Disc2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Disc2Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Disc2Value.Location = New System.Drawing.Point(329, 136)
        Me.Lbl_Disc2Value.Name = "Lbl_Disc2Value"
        Me.Lbl_Disc2Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Disc2Value.TabIndex = 216
        Me.Lbl_Disc2Value.Text = "Value"
        '
        'Txt_Disc2Percent
        '
        Me.Txt_Disc2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Disc2Percent.Location = New System.Drawing.Point(258, 133)
        Me.Txt_Disc2Percent.Name = "Txt_Disc2Percent"
        Me.Txt_Disc2Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Disc2Percent.TabIndex = 4
        Me.Txt_Disc2Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(238, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 13)
        Me.Label12.TabIndex = 216
        Me.Label12.Text = "%"
        '
        'Txt_Disc2OnRate
        '
        Me.Txt_Disc2OnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Disc2OnRate.Location = New System.Drawing.Point(133, 133)
        Me.Txt_Disc2OnRate.Name = "Txt_Disc2OnRate"
        Me.Txt_Disc2OnRate.Size = New System.Drawing.Size(74, 22)
        Me.Txt_Disc2OnRate.TabIndex = 3
        Me.Txt_Disc2OnRate.TabStop = False
        Me.Txt_Disc2OnRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(90, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 216
        Me.Label11.Text = "Per Pc"
        '
        'Lbl_Shipment
        '
        Me.Lbl_Shipment.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Shipment.AutoSize = True
        Me.Lbl_Shipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Shipment.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Shipment.Location = New System.Drawing.Point(176, 429)
        Me.Lbl_Shipment.Name = "Lbl_Shipment"
        Me.Lbl_Shipment.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_Shipment.TabIndex = 219
        Me.Lbl_Shipment.Text = "Shipment"
        Me.Lbl_Shipment.Visible = False
        '
        'Txt_LineTotalAfterIbft
        '
        Me.Txt_LineTotalAfterIbft.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterIbft.Location = New System.Drawing.Point(370, 537)
        Me.Txt_LineTotalAfterIbft.Name = "Txt_LineTotalAfterIbft"
        Me.Txt_LineTotalAfterIbft.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterIbft.TabIndex = 220
        Me.Txt_LineTotalAfterIbft.TabStop = False
        Me.Txt_LineTotalAfterIbft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_LineTotalAfterIbft.Visible = False
        '
        'Lbl_LineTotalAfterIbft
        '
        Me.Lbl_LineTotalAfterIbft.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalAfterIbft.AutoSize = True
        Me.Lbl_LineTotalAfterIbft.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalAfterIbft.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterIbft.Location = New System.Drawing.Point(326, 541)
        Me.Lbl_LineTotalAfterIbft.Name = "Lbl_LineTotalAfterIbft"
        Me.Lbl_LineTotalAfterIbft.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalAfterIbft.TabIndex = 220
        Me.Lbl_LineTotalAfterIbft.Text = "TOTAL"
        Me.Lbl_LineTotalAfterIbft.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_LineTotalAfterIbft.Visible = False
        '
        'Txt_IbftValue
        '
        Me.Txt_IbftValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_IbftValue.Location = New System.Drawing.Point(370, 509)
        Me.Txt_IbftValue.Name = "Txt_IbftValue"
        Me.Txt_IbftValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_IbftValue.TabIndex = 220
        Me.Txt_IbftValue.TabStop = False
        Me.Txt_IbftValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_IbftValue.Visible = False
        '
        'Lbl_IbftValue
        '
        Me.Lbl_IbftValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_IbftValue.AutoSize = True
        Me.Lbl_IbftValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_IbftValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_IbftValue.Location = New System.Drawing.Point(329, 513)
        Me.Lbl_IbftValue.Name = "Lbl_IbftValue"
        Me.Lbl_IbftValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_IbftValue.TabIndex = 220
        Me.Lbl_IbftValue.Text = "Value"
        Me.Lbl_IbftValue.Visible = False
        '
        'Txt_IbftPercent
        '
        Me.Txt_IbftPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_IbftPercent.Location = New System.Drawing.Point(258, 509)
        Me.Txt_IbftPercent.Name = "Txt_IbftPercent"
        Me.Txt_IbftPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_IbftPercent.TabIndex = 220
        Me.Txt_IbftPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_IbftPercent.Visible = False
        '
        'Lbl_IbftPercent
        '
        Me.Lbl_IbftPercent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_IbftPercent.AutoSize = True
        Me.Lbl_IbftPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_IbftPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_IbftPercent.Location = New System.Drawing.Point(141, 513)
        Me.Lbl_IbftPercent.Name = "Lbl_IbftPercent"
        Me.Lbl_IbftPercent.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_IbftPercent.TabIndex = 220
        Me.Lbl_IbftPercent.Text = "Less: IBFT Chg %"
        Me.Lbl_IbftPercent.Visible = False
        '
        'Txt_LineTotalAfterGstOnShipment
        '
        Me.Txt_LineTotalAfterGstOnShipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterGstOnShipment.Location = New System.Drawing.Point(370, 481)
        Me.Txt_LineTotalAfterGstOnShipment.Name = "Txt_LineTotalAfterGstOnShipment"
        Me.Txt_LineTotalAfterGstOnShipment.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterGstOnShipment.TabIndex = 219
        Me.Txt_LineTotalAfterGstOnShipment.TabStop = False
        Me.Txt_LineTotalAfterGstOnShipment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_LineTotalAfterGstOnShipment.Visible = False
        '
        'Lbl_LineTotalAfterGstOnShipment
        '
        Me.Lbl_LineTotalAfterGstOnShipment.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalAfterGstOnShipment.AutoSize = True
        Me.Lbl_LineTotalAfterGstOnShipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalAfterGstOnShipment.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterGstOnShipment.Location = New System.Drawing.Point(326, 485)
        Me.Lbl_LineTotalAfterGstOnShipment.Name = "Lbl_LineTotalAfterGstOnShipment"
        Me.Lbl_LineTotalAfterGstOnShipment.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalAfterGstOnShipment.TabIndex = 219
        Me.Lbl_LineTotalAfterGstOnShipment.Text = "TOTAL"
        Me.Lbl_LineTotalAfterGstOnShipment.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_LineTotalAfterGstOnShipment.Visible = False
        '
        'Txt_GstOnShipmentValue
        '
        Me.Txt_GstOnShipmentValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_GstOnShipmentValue.Location = New System.Drawing.Point(370, 453)
        Me.Txt_GstOnShipmentValue.Name = "Txt_GstOnShipmentValue"
        Me.Txt_GstOnShipmentValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_GstOnShipmentValue.TabIndex = 219
        Me.Txt_GstOnShipmentValue.TabStop = False
        Me.Txt_GstOnShipmentValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_GstOnShipmentValue.Visible = False
        '
        'Lbl_GstOnShipmentValue
        '
        Me.Lbl_GstOnShipmentValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_GstOnShipmentValue.AutoSize = True
        Me.Lbl_GstOnShipmentValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_GstOnShipmentValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_GstOnShipmentValue.Location = New System.Drawing.Point(329, 457)
        Me.Lbl_GstOnShipmentValue.Name = "Lbl_GstOnShipmentValue"
        Me.Lbl_GstOnShipmentValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_GstOnShipmentValue.TabIndex = 219
        Me.Lbl_GstOnShipmentValue.Text = "Value"
        Me.Lbl_GstOnShipmentValue.Visible = False
        '
        'Txt_GstOnShipmentPercent
        '
        Me.Txt_GstOnShipmentPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_GstOnShipmentPercent.Location = New System.Drawing.Point(258, 453)
        Me.Txt_GstOnShipmentPercent.Name = "Txt_GstOnShipmentPercent"
        Me.Txt_GstOnShipmentPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_GstOnShipmentPercent.TabIndex = 219
        Me.Txt_GstOnShipmentPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_GstOnShipmentPercent.Visible = False
        '
        'Lbl_GstOnShipmentPercent
        '
        Me.Lbl_GstOnShipmentPercent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_GstOnShipmentPercent.AutoSize = True
        Me.Lbl_GstOnShipmentPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_GstOnShipmentPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_GstOnShipmentPercent.Location = New System.Drawing.Point(142, 457)
        Me.Lbl_GstOnShipmentPercent.Name = "Lbl_GstOnShipmentPercent"
        Me.Lbl_GstOnShipmentPercent.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_GstOnShipmentPercent.TabIndex = 219
        Me.Lbl_GstOnShipmentPercent.Text = "Less: GST/Shp %"
        Me.Lbl_GstOnShipmentPercent.Visible = False
        '
        'Txt_LineTotalAfterComm
        '
        Me.Txt_LineTotalAfterComm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterComm.Location = New System.Drawing.Point(370, 397)
        Me.Txt_LineTotalAfterComm.Name = "Txt_LineTotalAfterComm"
        Me.Txt_LineTotalAfterComm.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterComm.TabIndex = 218
        Me.Txt_LineTotalAfterComm.TabStop = False
        Me.Txt_LineTotalAfterComm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_LineTotalAfterComm.Visible = False
        '
        'Lbl_LineTotalAfterComm
        '
        Me.Lbl_LineTotalAfterComm.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalAfterComm.AutoSize = True
        Me.Lbl_LineTotalAfterComm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalAfterComm.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterComm.Location = New System.Drawing.Point(326, 401)
        Me.Lbl_LineTotalAfterComm.Name = "Lbl_LineTotalAfterComm"
        Me.Lbl_LineTotalAfterComm.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalAfterComm.TabIndex = 218
        Me.Lbl_LineTotalAfterComm.Text = "TOTAL"
        Me.Lbl_LineTotalAfterComm.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_LineTotalAfterComm.Visible = False
        '
        'Txt_CommValue
        '
        Me.Txt_CommValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CommValue.Location = New System.Drawing.Point(370, 369)
        Me.Txt_CommValue.Name = "Txt_CommValue"
        Me.Txt_CommValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_CommValue.TabIndex = 218
        Me.Txt_CommValue.TabStop = False
        Me.Txt_CommValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_CommValue.Visible = False
        '
        'Lbl_CommValue
        '
        Me.Lbl_CommValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_CommValue.AutoSize = True
        Me.Lbl_CommValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_CommValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CommValue.Location = New System.Drawing.Point(329, 373)
        Me.Lbl_CommValue.Name = "Lbl_CommValue"
        Me.Lbl_CommValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_CommValue.TabIndex = 218
        Me.Lbl_CommValue.Text = "Value"
        Me.Lbl_CommValue.Visible = False
        '
        'Txt_CommPercent
        '
        Me.Txt_CommPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CommPercent.Location = New System.Drawing.Point(258, 369)
        Me.Txt_CommPercent.Name = "Txt_CommPercent"
        Me.Txt_CommPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_CommPercent.TabIndex = 218
        Me.Txt_CommPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_CommPercent.Visible = False
        '
        'Lbl_Commission
        '
        Me.Lbl_Commission.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Commission.AutoSize = True
        Me.Lbl_Commission.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Commission.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Commission.Location = New System.Drawing.Point(151, 373)
        Me.Lbl_Commission.Name = "Lbl_Commission"
        Me.Lbl_Commission.Size = New System.Drawing.Size(81, 13)
        Me.Lbl_Commission.TabIndex = 218
        Me.Lbl_Commission.Text = "Less: Comm. %"
        Me.Lbl_Commission.Visible = False
        '
        'Lbl_Disc2Percent
        '
        Me.Lbl_Disc2Percent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Disc2Percent.AutoSize = True
        Me.Lbl_Disc2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Disc2Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Disc2Percent.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_Disc2Percent.Name = "Lbl_Disc2Percent"
        Me.Lbl_Disc2Percent.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Disc2Percent.TabIndex = 216
        Me.Lbl_Disc2Percent.Text = "Less: Disc2."
        Me.Lbl_Disc2Percent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TaxByCount
        '
        Me.Lbl_TaxByCount.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByCount.AutoSize = True
        Me.Lbl_TaxByCount.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByCount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByCount.Location = New System.Drawing.Point(158, 240)
        Me.Lbl_TaxByCount.Name = "Lbl_TaxByCount"
        Me.Lbl_TaxByCount.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_TaxByCount.TabIndex = 216
        Me.Lbl_TaxByCount.Text = "Add: Tax/Qty."
        '
        'Lbl_TaxByWeight
        '
        Me.Lbl_TaxByWeight.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByWeight.AutoSize = True
        Me.Lbl_TaxByWeight.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByWeight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByWeight.Location = New System.Drawing.Point(160, 214)
        Me.Lbl_TaxByWeight.Name = "Lbl_TaxByWeight"
        Me.Lbl_TaxByWeight.Size = New System.Drawing.Size(72, 13)
        Me.Lbl_TaxByWeight.TabIndex = 216
        Me.Lbl_TaxByWeight.Text = "Add: Tax/Wt."
        '
        'Lbl_TaxByCountValue
        '
        Me.Lbl_TaxByCountValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByCountValue.AutoSize = True
        Me.Lbl_TaxByCountValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByCountValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByCountValue.Location = New System.Drawing.Point(329, 240)
        Me.Lbl_TaxByCountValue.Name = "Lbl_TaxByCountValue"
        Me.Lbl_TaxByCountValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_TaxByCountValue.TabIndex = 216
        Me.Lbl_TaxByCountValue.Text = "Value"
        '
        'Txt_TaxByCountValue
        '
        Me.Txt_TaxByCountValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByCountValue.Location = New System.Drawing.Point(370, 237)
        Me.Txt_TaxByCountValue.Name = "Txt_TaxByCountValue"
        Me.Txt_TaxByCountValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_TaxByCountValue.TabIndex = 11
        Me.Txt_TaxByCountValue.TabStop = False
        Me.Txt_TaxByCountValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_TaxByWeightValue
        '
        Me.Txt_TaxByWeightValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByWeightValue.Location = New System.Drawing.Point(370, 211)
        Me.Txt_TaxByWeightValue.Name = "Txt_TaxByWeightValue"
        Me.Txt_TaxByWeightValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_TaxByWeightValue.TabIndex = 9
        Me.Txt_TaxByWeightValue.TabStop = False
        Me.Txt_TaxByWeightValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_TaxByCountMultiplier
        '
        Me.Txt_TaxByCountMultiplier.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByCountMultiplier.Location = New System.Drawing.Point(258, 237)
        Me.Txt_TaxByCountMultiplier.Name = "Txt_TaxByCountMultiplier"
        Me.Txt_TaxByCountMultiplier.Size = New System.Drawing.Size(47, 22)
        Me.Txt_TaxByCountMultiplier.TabIndex = 10
        Me.Txt_TaxByCountMultiplier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_TaxByWeightMultiplier
        '
        Me.Txt_TaxByWeightMultiplier.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByWeightMultiplier.Location = New System.Drawing.Point(258, 211)
        Me.Txt_TaxByWeightMultiplier.Name = "Txt_TaxByWeightMultiplier"
        Me.Txt_TaxByWeightMultiplier.Size = New System.Drawing.Size(47, 22)
        Me.Txt_TaxByWeightMultiplier.TabIndex = 8
        Me.Txt_TaxByWeightMultiplier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_LineTotal
        '
        Me.Txt_LineTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotal.Location = New System.Drawing.Point(370, 3)
        Me.Txt_LineTotal.Name = "Txt_LineTotal"
        Me.Txt_LineTotal.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotal.TabIndex = 216
        Me.Txt_LineTotal.TabStop = False
        Me.Txt_LineTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_LineTotal
        '
        Me.Lbl_LineTotal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotal.AutoSize = True
        Me.Lbl_LineTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotal.Location = New System.Drawing.Point(326, 6)
        Me.Lbl_LineTotal.Name = "Lbl_LineTotal"
        Me.Lbl_LineTotal.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotal.TabIndex = 216
        Me.Lbl_LineTotal.Text = "TOTAL"
        Me.Lbl_LineTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_LineTotalAfterSoleDisc
        '
        Me.Txt_LineTotalAfterSoleDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterSoleDisc.Location = New System.Drawing.Point(370, 81)
        Me.Txt_LineTotalAfterSoleDisc.Name = "Txt_LineTotalAfterSoleDisc"
        Me.Txt_LineTotalAfterSoleDisc.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterSoleDisc.TabIndex = 216
        Me.Txt_LineTotalAfterSoleDisc.TabStop = False
        Me.Txt_LineTotalAfterSoleDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_LineTotalAfterDistDisc
        '
        Me.Txt_LineTotalAfterDistDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterDistDisc.Location = New System.Drawing.Point(370, 55)
        Me.Txt_LineTotalAfterDistDisc.Name = "Txt_LineTotalAfterDistDisc"
        Me.Txt_LineTotalAfterDistDisc.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterDistDisc.TabIndex = 216
        Me.Txt_LineTotalAfterDistDisc.TabStop = False
        Me.Txt_LineTotalAfterDistDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(326, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 216
        Me.Label6.Text = "TOTAL"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(326, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 216
        Me.Label5.Text = "TOTAL"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_SoleDisc
        '
        Me.Txt_SoleDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_SoleDisc.Location = New System.Drawing.Point(133, 81)
        Me.Txt_SoleDisc.Name = "Txt_SoleDisc"
        Me.Txt_SoleDisc.Size = New System.Drawing.Size(74, 22)
        Me.Txt_SoleDisc.TabIndex = 216
        Me.Txt_SoleDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_DistDisc
        '
        Me.Txt_DistDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DistDisc.Location = New System.Drawing.Point(133, 55)
        Me.Txt_DistDisc.Name = "Txt_DistDisc"
        Me.Txt_DistDisc.Size = New System.Drawing.Size(74, 22)
        Me.Txt_DistDisc.TabIndex = 216
        Me.Txt_DistDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 216
        Me.Label4.Text = "Sole Disc."
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 216
        Me.Label3.Text = "Dist. Disc."
        '
        'Txt_Wht1Value
        '
        Me.Txt_Wht1Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Wht1Value.Location = New System.Drawing.Point(370, 315)
        Me.Txt_Wht1Value.Name = "Txt_Wht1Value"
        Me.Txt_Wht1Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Wht1Value.TabIndex = 8
        Me.Txt_Wht1Value.TabStop = False
        Me.Txt_Wht1Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Wht1Value
        '
        Me.Lbl_Wht1Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Wht1Value.AutoSize = True
        Me.Lbl_Wht1Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Wht1Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Wht1Value.Location = New System.Drawing.Point(329, 318)
        Me.Lbl_Wht1Value.Name = "Lbl_Wht1Value"
        Me.Lbl_Wht1Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Wht1Value.TabIndex = 221
        Me.Lbl_Wht1Value.Text = "Value"
        '
        'Txt_Wht1Percent
        '
        Me.Txt_Wht1Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Wht1Percent.Location = New System.Drawing.Point(258, 315)
        Me.Txt_Wht1Percent.Name = "Txt_Wht1Percent"
        Me.Txt_Wht1Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Wht1Percent.TabIndex = 14
        Me.Txt_Wht1Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Wht1Percent
        '
        Me.Lbl_Wht1Percent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Wht1Percent.AutoSize = True
        Me.Lbl_Wht1Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Wht1Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Wht1Percent.Location = New System.Drawing.Point(145, 318)
        Me.Lbl_Wht1Percent.Name = "Lbl_Wht1Percent"
        Me.Lbl_Wht1Percent.Size = New System.Drawing.Size(87, 13)
        Me.Lbl_Wht1Percent.TabIndex = 219
        Me.Lbl_Wht1Percent.Text = "Add: W/h Tax %"
        '
        'Txt_LineTotalAfterTax
        '
        Me.Txt_LineTotalAfterTax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterTax.Location = New System.Drawing.Point(370, 289)
        Me.Txt_LineTotalAfterTax.Name = "Txt_LineTotalAfterTax"
        Me.Txt_LineTotalAfterTax.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterTax.TabIndex = 216
        Me.Txt_LineTotalAfterTax.TabStop = False
        Me.Txt_LineTotalAfterTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_LineTotalBeforeWht
        '
        Me.Lbl_LineTotalBeforeWht.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalBeforeWht.AutoSize = True
        Me.Lbl_LineTotalBeforeWht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalBeforeWht.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalBeforeWht.Location = New System.Drawing.Point(326, 292)
        Me.Lbl_LineTotalBeforeWht.Name = "Lbl_LineTotalBeforeWht"
        Me.Lbl_LineTotalBeforeWht.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalBeforeWht.TabIndex = 216
        Me.Lbl_LineTotalBeforeWht.Text = "TOTAL"
        Me.Lbl_LineTotalBeforeWht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_DiscPerPc
        '
        Me.Txt_DiscPerPc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscPerPc.Location = New System.Drawing.Point(133, 107)
        Me.Txt_DiscPerPc.Name = "Txt_DiscPerPc"
        Me.Txt_DiscPerPc.Size = New System.Drawing.Size(74, 22)
        Me.Txt_DiscPerPc.TabIndex = 0
        Me.Txt_DiscPerPc.TabStop = False
        Me.Txt_DiscPerPc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(238, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "%"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(90, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Per Pc"
        '
        'Lbl_TaxByWeightValue
        '
        Me.Lbl_TaxByWeightValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByWeightValue.AutoSize = True
        Me.Lbl_TaxByWeightValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByWeightValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByWeightValue.Location = New System.Drawing.Point(329, 214)
        Me.Lbl_TaxByWeightValue.Name = "Lbl_TaxByWeightValue"
        Me.Lbl_TaxByWeightValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_TaxByWeightValue.TabIndex = 216
        Me.Lbl_TaxByWeightValue.Text = "Value"
        '
        'Txt_Shipment
        '
        Me.Txt_Shipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Shipment.Location = New System.Drawing.Point(370, 425)
        Me.Txt_Shipment.Name = "Txt_Shipment"
        Me.Txt_Shipment.Size = New System.Drawing.Size(74, 22)
        Me.Txt_Shipment.TabIndex = 218
        Me.Txt_Shipment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_Shipment.Visible = False
        '
        'Tlp_PackingWeight
        '
        Me.Tlp_PackingWeight.AutoSize = True
        Me.Tlp_PackingWeight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PackingWeight.ColumnCount = 3
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_PackingWeight.Controls.Add(Me.Lbl_Weight, 0, 0)
        Me.Tlp_PackingWeight.Controls.Add(Me.Txt_Weight, 1, 0)
        Me.Tlp_PackingWeight.Location = New System.Drawing.Point(410, 508)
        Me.Tlp_PackingWeight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PackingWeight.Name = "Tlp_PackingWeight"
        Me.Tlp_PackingWeight.RowCount = 1
        Me.Tlp_PackingWeight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PackingWeight.Size = New System.Drawing.Size(181, 26)
        Me.Tlp_PackingWeight.TabIndex = 4
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Item_0)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Job1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Job2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TLP_Item)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_PackingWeight)
        Me.FlowLayoutPanel1.Controls.Add(Me.TLP_QtyRate)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Totals)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Serial)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_SaveCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Pics)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_StockInHand)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_StockPending)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1921, 1059)
        Me.FlowLayoutPanel1.TabIndex = 216
        '
        'Tlp_Item_0
        '
        Me.Tlp_Item_0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tlp_Item_0.AutoSize = True
        Me.Tlp_Item_0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Item_0.ColumnCount = 3
        Me.Tlp_Item_0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Item_0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Item_0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Item_0.Controls.Add(Me.SlcMultiCombo_Tag, 2, 3)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_Tag, 0, 3)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_QtyIMEI, 0, 0)

    End Sub

End Class
