Partial Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.Size = New System.Drawing.Size(256, 834)
        Me.TLP_QtyRate.TabIndex = 5
        '
        'Lbl_LineTotalAfterQty4
        '
        Me.Lbl_LineTotalAfterQty4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineTotalAfterQty4.AutoSize = True
        Me.Lbl_LineTotalAfterQty4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Lbl_LineTotalAfterQty4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterQty4.Location = New System.Drawing.Point(3, 219)
        Me.Lbl_LineTotalAfterQty4.Name = "Lbl_LineTotalAfterQty4"
        Me.Lbl_LineTotalAfterQty4.Size = New System.Drawing.Size(53, 13)
        Me.Lbl_LineTotalAfterQty4.TabIndex = 219
        Me.Lbl_LineTotalAfterQty4.Text = "Total Qty"
        '
        'Cmb_RateType
        '
        Me.Cmb_RateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_RateType.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_RateType.FormattingEnabled = True
        Me.Cmb_RateType.Location = New System.Drawing.Point(87, 510)
        Me.Cmb_RateType.Name = "Cmb_RateType"
        Me.Cmb_RateType.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_RateType.TabIndex = 16
        '
        'Lbl_RateType
        '
        Me.Lbl_RateType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RateType.AutoSize = True
        Me.Lbl_RateType.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RateType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RateType.Location = New System.Drawing.Point(3, 514)
        Me.Lbl_RateType.Name = "Lbl_RateType"
        Me.Lbl_RateType.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_RateType.TabIndex = 5009
        Me.Lbl_RateType.Text = "Rate Type"
        '
        'Lbl_QtyType
        '
        Me.Lbl_QtyType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_QtyType.AutoSize = True
        Me.Lbl_QtyType.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_QtyType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyType.Location = New System.Drawing.Point(3, 7)
        Me.Lbl_QtyType.Name = "Lbl_QtyType"
        Me.Lbl_QtyType.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_QtyType.TabIndex = 13074
        Me.Lbl_QtyType.Text = "Qty Type"
        '
        'Lbl_Saving
        '
        Me.Lbl_Saving.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Saving.AutoSize = True
        Me.Lbl_Saving.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Saving.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Saving.Location = New System.Drawing.Point(3, 597)
        Me.Lbl_Saving.Name = "Lbl_Saving"
        Me.Lbl_Saving.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Saving.TabIndex = 215
        Me.Lbl_Saving.Text = "Saving"
        '
        'Txt_Saving
        '
        Me.Txt_Saving.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Saving.Location = New System.Drawing.Point(87, 593)
        Me.Txt_Saving.Name = "Txt_Saving"
        Me.Txt_Saving.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Saving.TabIndex = 21
        Me.Txt_Saving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_RateMax
        '
        Me.Txt_RateMax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RateMax.Location = New System.Drawing.Point(87, 565)
        Me.Txt_RateMax.Name = "Txt_RateMax"
        Me.Txt_RateMax.Size = New System.Drawing.Size(76, 22)
        Me.Txt_RateMax.TabIndex = 19
        Me.Txt_RateMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_RateMax
        '
        Me.Lbl_RateMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RateMax.AutoSize = True
        Me.Lbl_RateMax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RateMax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RateMax.Location = New System.Drawing.Point(3, 569)
        Me.Lbl_RateMax.Name = "Lbl_RateMax"
        Me.Lbl_RateMax.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_RateMax.TabIndex = 215
        Me.Lbl_RateMax.Text = "M.R.P"
        '
        'Txt_LastRate
        '
        Me.Txt_LastRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_LastRate.AutoSize = True
        Me.Txt_LastRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LastRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_LastRate.Location = New System.Drawing.Point(87, 487)
        Me.Txt_LastRate.Name = "Txt_LastRate"
        Me.Txt_LastRate.Size = New System.Drawing.Size(13, 13)
        Me.Txt_LastRate.TabIndex = 221
        Me.Txt_LastRate.Text = "0"
        '
        'Cmb_DiscOnRate
        '
        Me.Cmb_DiscOnRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_DiscOnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_DiscOnRate.FormattingEnabled = True
        Me.Cmb_DiscOnRate.Location = New System.Drawing.Point(169, 809)
        Me.Cmb_DiscOnRate.Name = "Cmb_DiscOnRate"
        Me.Cmb_DiscOnRate.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_DiscOnRate.TabIndex = 29
        Me.Cmb_DiscOnRate.Visible = False
        '
        'Txt_DiscOnRate
        '
        Me.Txt_DiscOnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscOnRate.Location = New System.Drawing.Point(87, 809)
        Me.Txt_DiscOnRate.Name = "Txt_DiscOnRate"
        Me.Txt_DiscOnRate.Size = New System.Drawing.Size(76, 22)
        Me.Txt_DiscOnRate.TabIndex = 28
        Me.Txt_DiscOnRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_DiscOnRate.Visible = False
        '
        'Lbl_DiscOnRate
        '
        Me.Lbl_DiscOnRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DiscOnRate.AutoSize = True
        Me.Lbl_DiscOnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_DiscOnRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscOnRate.Location = New System.Drawing.Point(3, 813)
        Me.Lbl_DiscOnRate.Name = "Lbl_DiscOnRate"
        Me.Lbl_DiscOnRate.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_DiscOnRate.TabIndex = 13080
        Me.Lbl_DiscOnRate.Text = "Disc. on Rate"
        Me.Lbl_DiscOnRate.Visible = False
        '
        'Lbl_LastRate
        '
        Me.Lbl_LastRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LastRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LastRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LastRate.Location = New System.Drawing.Point(3, 481)
        Me.Lbl_LastRate.Name = "Lbl_LastRate"
        Me.Lbl_LastRate.Size = New System.Drawing.Size(73, 26)
        Me.Lbl_LastRate.TabIndex = 220
        Me.Lbl_LastRate.Text = "Last Rate"
        Me.Lbl_LastRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LastRateDate
        '
        Me.Txt_LastRateDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_LastRateDate.AutoSize = True
        Me.Txt_LastRateDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LastRateDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_LastRateDate.Location = New System.Drawing.Point(169, 487)
        Me.Txt_LastRateDate.Name = "Txt_LastRateDate"
        Me.Txt_LastRateDate.Size = New System.Drawing.Size(11, 13)
        Me.Txt_LastRateDate.TabIndex = 222
        Me.Txt_LastRateDate.Text = "-"
        '
        'Lbl_AgainstQtyEditable
        '
        Me.Lbl_AgainstQtyEditable.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_AgainstQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_AgainstQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AgainstQtyEditable.Location = New System.Drawing.Point(0, 455)
        Me.Lbl_AgainstQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_AgainstQtyEditable.Name = "Lbl_AgainstQtyEditable"
        Me.Lbl_AgainstQtyEditable.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_AgainstQtyEditable.TabIndex = 221
        Me.Lbl_AgainstQtyEditable.Text = "Against Qty."
        Me.Lbl_AgainstQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_AgainstQtyEditable.Visible = False
        '
        'Txt_UnitTotalQtyEditable
        '
        Me.Txt_UnitTotalQtyEditable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_UnitTotalQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_UnitTotalQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_UnitTotalQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_UnitTotalQtyEditable.Location = New System.Drawing.Point(166, 429)
        Me.Txt_UnitTotalQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_UnitTotalQtyEditable.Name = "Txt_UnitTotalQtyEditable"
        Me.Txt_UnitTotalQtyEditable.Size = New System.Drawing.Size(90, 26)
        Me.Txt_UnitTotalQtyEditable.TabIndex = 225
        Me.Txt_UnitTotalQtyEditable.Text = "Unit"
        Me.Txt_UnitTotalQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_UnitTotalQtyEditable.Visible = False
        '
        'Lbl_TotalQtyEditable
        '
        Me.Lbl_TotalQtyEditable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_TotalQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TotalQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TotalQtyEditable.Location = New System.Drawing.Point(0, 429)
        Me.Lbl_TotalQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_TotalQtyEditable.Name = "Lbl_TotalQtyEditable"
        Me.Lbl_TotalQtyEditable.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_TotalQtyEditable.TabIndex = 223
        Me.Lbl_TotalQtyEditable.Text = "Total Qty"
        Me.Lbl_TotalQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_TotalQtyEditable.Visible = False
        '
        'Txt_UnitAgainstQtyEditable
        '
        Me.Txt_UnitAgainstQtyEditable.AutoSize = True
        Me.Txt_UnitAgainstQtyEditable.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_UnitAgainstQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_UnitAgainstQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_UnitAgainstQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_UnitAgainstQtyEditable.Location = New System.Drawing.Point(166, 455)
        Me.Txt_UnitAgainstQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_UnitAgainstQtyEditable.Name = "Txt_UnitAgainstQtyEditable"
        Me.Txt_UnitAgainstQtyEditable.Size = New System.Drawing.Size(90, 26)
        Me.Txt_UnitAgainstQtyEditable.TabIndex = 223
        Me.Txt_UnitAgainstQtyEditable.Text = "Unit"
        Me.Txt_UnitAgainstQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_UnitAgainstQtyEditable.Visible = False
        '
        'Txt_AgainstQtyEditable
        '
        Me.Txt_AgainstQtyEditable.AutoSize = True
        Me.Txt_AgainstQtyEditable.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_AgainstQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_AgainstQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_AgainstQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_AgainstQtyEditable.Location = New System.Drawing.Point(84, 455)
        Me.Txt_AgainstQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_AgainstQtyEditable.Name = "Txt_AgainstQtyEditable"
        Me.Txt_AgainstQtyEditable.Size = New System.Drawing.Size(82, 26)
        Me.Txt_AgainstQtyEditable.TabIndex = 222
        Me.Txt_AgainstQtyEditable.Text = "0.00"
        Me.Txt_AgainstQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_AgainstQtyEditable.Visible = False
        '
        'Lbl_RaisePercentEditable
        '
        Me.Lbl_RaisePercentEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RaisePercentEditable.AutoSize = True
        Me.Lbl_RaisePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RaisePercentEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RaisePercentEditable.Location = New System.Drawing.Point(3, 352)
        Me.Lbl_RaisePercentEditable.Name = "Lbl_RaisePercentEditable"
        Me.Lbl_RaisePercentEditable.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_RaisePercentEditable.TabIndex = 223
        Me.Lbl_RaisePercentEditable.Text = "Raise %"
        Me.Lbl_RaisePercentEditable.Visible = False
        '
        'Txt_TotalQtyEditable
        '
        Me.Txt_TotalQtyEditable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_TotalQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TotalQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_TotalQtyEditable.Location = New System.Drawing.Point(84, 429)
        Me.Txt_TotalQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_TotalQtyEditable.Name = "Txt_TotalQtyEditable"
        Me.Txt_TotalQtyEditable.Size = New System.Drawing.Size(82, 26)
        Me.Txt_TotalQtyEditable.TabIndex = 224
        Me.Txt_TotalQtyEditable.Text = "0.00"
        Me.Txt_TotalQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_TotalQtyEditable.Visible = False
        '
        'Lbl_RaiseValueEditable
        '
        Me.Lbl_RaiseValueEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RaiseValueEditable.AutoSize = True
        Me.Lbl_RaiseValueEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RaiseValueEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RaiseValueEditable.Location = New System.Drawing.Point(3, 324)
        Me.Lbl_RaiseValueEditable.Name = "Lbl_RaiseValueEditable"
        Me.Lbl_RaiseValueEditable.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_RaiseValueEditable.TabIndex = 222
        Me.Lbl_RaiseValueEditable.Text = "Raise"
        Me.Lbl_RaiseValueEditable.Visible = False
        '
        'Txt_RaisePercentEditable
        '
        Me.Txt_RaisePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RaisePercentEditable.Location = New System.Drawing.Point(87, 348)
        Me.Txt_RaisePercentEditable.Name = "Txt_RaisePercentEditable"
        Me.Txt_RaisePercentEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_RaisePercentEditable.TabIndex = 12
        Me.Txt_RaisePercentEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_RaisePercentEditable.Visible = False
        '
        'Txt_RaiseQtyEditable
        '
        Me.Txt_RaiseQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RaiseQtyEditable.Location = New System.Drawing.Point(87, 320)
        Me.Txt_RaiseQtyEditable.Name = "Txt_RaiseQtyEditable"
        Me.Txt_RaiseQtyEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_RaiseQtyEditable.TabIndex = 10
        Me.Txt_RaiseQtyEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_RaiseQtyEditable.Visible = False
        '
        'Cmb_UnitRaiseEditable
        '
        Me.Cmb_UnitRaiseEditable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitRaiseEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitRaiseEditable.FormattingEnabled = True
        Me.Cmb_UnitRaiseEditable.Location = New System.Drawing.Point(169, 320)
        Me.Cmb_UnitRaiseEditable.Name = "Cmb_UnitRaiseEditable"
        Me.Cmb_UnitRaiseEditable.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitRaiseEditable.TabIndex = 11
        Me.Cmb_UnitRaiseEditable.Visible = False
        '
        'Lbl_WastagePercentEditable
        '
        Me.Lbl_WastagePercentEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_WastagePercentEditable.AutoSize = True
        Me.Lbl_WastagePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastagePercentEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WastagePercentEditable.Location = New System.Drawing.Point(3, 408)
        Me.Lbl_WastagePercentEditable.Name = "Lbl_WastagePercentEditable"
        Me.Lbl_WastagePercentEditable.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_WastagePercentEditable.TabIndex = 222
        Me.Lbl_WastagePercentEditable.Text = "Wastage %"
        Me.Lbl_WastagePercentEditable.Visible = False
        '
        'Cmb_UnitWastageEditable
        '
        Me.Cmb_UnitWastageEditable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitWastageEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitWastageEditable.FormattingEnabled = True
        Me.Cmb_UnitWastageEditable.Location = New System.Drawing.Point(169, 376)
        Me.Cmb_UnitWastageEditable.Name = "Cmb_UnitWastageEditable"
        Me.Cmb_UnitWastageEditable.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitWastageEditable.TabIndex = 14
        Me.Cmb_UnitWastageEditable.Visible = False
        '
        'Txt_WastageQtyEditable
        '
        Me.Txt_WastageQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastageQtyEditable.Location = New System.Drawing.Point(87, 376)
        Me.Txt_WastageQtyEditable.Name = "Txt_WastageQtyEditable"
        Me.Txt_WastageQtyEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_WastageQtyEditable.TabIndex = 13
        Me.Txt_WastageQtyEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_WastageQtyEditable.Visible = False
        '
        'Lbl_WastageValueEditable
        '
        Me.Lbl_WastageValueEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_WastageValueEditable.AutoSize = True
        Me.Lbl_WastageValueEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastageValueEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WastageValueEditable.Location = New System.Drawing.Point(3, 380)
        Me.Lbl_WastageValueEditable.Name = "Lbl_WastageValueEditable"
        Me.Lbl_WastageValueEditable.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_WastageValueEditable.TabIndex = 221
        Me.Lbl_WastageValueEditable.Text = "Wastage"
        Me.Lbl_WastageValueEditable.Visible = False
        '
        'Txt_WastagePercent
        '
        Me.Txt_WastagePercent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_WastagePercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_WastagePercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastagePercent.ForeColor = System.Drawing.Color.Black
        Me.Txt_WastagePercent.Location = New System.Drawing.Point(84, 291)
        Me.Txt_WastagePercent.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_WastagePercent.Name = "Txt_WastagePercent"
        Me.Txt_WastagePercent.Size = New System.Drawing.Size(82, 26)
        Me.Txt_WastagePercent.TabIndex = 222
        Me.Txt_WastagePercent.Text = "0.00"
        Me.Txt_WastagePercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_WastagePercent.Visible = False
        '
        'Lbl_WastagePercent
        '
        Me.Lbl_WastagePercent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_WastagePercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_WastagePercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastagePercent.ForeColor = System.Drawing.Color.Black
        Me.Lbl_WastagePercent.Location = New System.Drawing.Point(0, 291)
        Me.Lbl_WastagePercent.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_WastagePercent.Name = "Lbl_WastagePercent"
        Me.Lbl_WastagePercent.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_WastagePercent.TabIndex = 221
        Me.Lbl_WastagePercent.Text = "Wastage %"
        Me.Lbl_WastagePercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_WastagePercent.Visible = False
        '
        'Txt_UnitWastage
        '
        Me.Txt_UnitWastage.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_UnitWastage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_UnitWastage.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_UnitWastage.ForeColor = System.Drawing.Color.Black
        Me.Txt_UnitWastage.Location = New System.Drawing.Point(166, 265)
        Me.Txt_UnitWastage.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_UnitWastage.Name = "Txt_UnitWastage"
        Me.Txt_UnitWastage.Size = New System.Drawing.Size(90, 26)
        Me.Txt_UnitWastage.TabIndex = 221
        Me.Txt_UnitWastage.Text = "Unit"
        Me.Txt_UnitWastage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_UnitWastage.Visible = False
        '
        'Txt_WastageQty
        '
        Me.Txt_WastageQty.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_WastageQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_WastageQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastageQty.ForeColor = System.Drawing.Color.Black
        Me.Txt_WastageQty.Location = New System.Drawing.Point(84, 265)
        Me.Txt_WastageQty.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_WastageQty.Name = "Txt_WastageQty"
        Me.Txt_WastageQty.Size = New System.Drawing.Size(82, 26)
        Me.Txt_WastageQty.TabIndex = 221
        Me.Txt_WastageQty.Text = "0.00"
        Me.Txt_WastageQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_WastageQty.Visible = False
        '
        'Cmb_UnitAgainstQty
        '
        Me.Cmb_UnitAgainstQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitAgainstQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitAgainstQty.FormattingEnabled = True
        Me.Cmb_UnitAgainstQty.Location = New System.Drawing.Point(169, 240)
        Me.Cmb_UnitAgainstQty.Name = "Cmb_UnitAgainstQty"
        Me.Cmb_UnitAgainstQty.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitAgainstQty.TabIndex = 9
        Me.Cmb_UnitAgainstQty.Visible = False
        '
        'Txt_AgainstQty
        '
        Me.Txt_AgainstQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_AgainstQty.Location = New System.Drawing.Point(87, 240)
        Me.Txt_AgainstQty.Name = "Txt_AgainstQty"
        Me.Txt_AgainstQty.Size = New System.Drawing.Size(76, 22)
        Me.Txt_AgainstQty.TabIndex = 8
        Me.Txt_AgainstQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_AgainstQty.Visible = False
        '
        'Lbl_WastageValue
        '
        Me.Lbl_WastageValue.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_WastageValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_WastageValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastageValue.ForeColor = System.Drawing.Color.Black
        Me.Lbl_WastageValue.Location = New System.Drawing.Point(0, 265)
        Me.Lbl_WastageValue.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_WastageValue.Name = "Lbl_WastageValue"
        Me.Lbl_WastageValue.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_WastageValue.TabIndex = 220
        Me.Lbl_WastageValue.Text = "Wastage"
        Me.Lbl_WastageValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_WastageValue.Visible = False
        '
        'Lbl_AgainstQty
        '
        Me.Lbl_AgainstQty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_AgainstQty.AutoSize = True
        Me.Lbl_AgainstQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_AgainstQty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstQty.Location = New System.Drawing.Point(3, 244)
        Me.Lbl_AgainstQty.Name = "Lbl_AgainstQty"
        Me.Lbl_AgainstQty.Size = New System.Drawing.Size(69, 13)
        Me.Lbl_AgainstQty.TabIndex = 220
        Me.Lbl_AgainstQty.Text = "Against Qty."
        Me.Lbl_AgainstQty.Visible = False
        '
        'Txt_BalQtySerial
        '
        Me.Txt_BalQtySerial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_BalQtySerial.BackColor = System.Drawing.Color.White
        Me.Txt_BalQtySerial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_BalQtySerial.Location = New System.Drawing.Point(87, 650)
        Me.Txt_BalQtySerial.Name = "Txt_BalQtySerial"
        Me.Txt_BalQtySerial.Size = New System.Drawing.Size(44, 13)
        Me.Txt_BalQtySerial.TabIndex = 224
        Me.Txt_BalQtySerial.Text = "0"
        Me.Txt_BalQtySerial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_BalQtySerial
        '
        Me.Lbl_BalQtySerial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BalQtySerial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_BalQtySerial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BalQtySerial.Location = New System.Drawing.Point(3, 644)
        Me.Lbl_BalQtySerial.Name = "Lbl_BalQtySerial"
        Me.Lbl_BalQtySerial.Size = New System.Drawing.Size(73, 26)
        Me.Lbl_BalQtySerial.TabIndex = 220
        Me.Lbl_BalQtySerial.Text = "Serial Bal.Qty"
        Me.Lbl_BalQtySerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_UnitSaleRate
        '
        Me.Cmb_UnitSaleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitSaleRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitSaleRate.FormattingEnabled = True
        Me.Cmb_UnitSaleRate.Location = New System.Drawing.Point(169, 781)
        Me.Cmb_UnitSaleRate.Name = "Cmb_UnitSaleRate"
        Me.Cmb_UnitSaleRate.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitSaleRate.TabIndex = 27
        Me.Cmb_UnitSaleRate.Visible = False
        '
        'Txt_SaleRate
        '
        Me.Txt_SaleRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_SaleRate.Location = New System.Drawing.Point(87, 781)
        Me.Txt_SaleRate.Name = "Txt_SaleRate"
        Me.Txt_SaleRate.Size = New System.Drawing.Size(76, 22)
        Me.Txt_SaleRate.TabIndex = 26
        Me.Txt_SaleRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_SaleRate.Visible = False
        '
        'Lbl_SaleRate
        '
        Me.Lbl_SaleRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SaleRate.AutoSize = True
        Me.Lbl_SaleRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_SaleRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SaleRate.Location = New System.Drawing.Point(3, 785)
        Me.Lbl_SaleRate.Name = "Lbl_SaleRate"
        Me.Lbl_SaleRate.Size = New System.Drawing.Size(54, 13)
        Me.Lbl_SaleRate.TabIndex = 13079
        Me.Lbl_SaleRate.Text = "Sale Rate"
        Me.Lbl_SaleRate.Visible = False
        '
        'Lbl_CostRate
        '
        Me.Lbl_CostRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CostRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_CostRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CostRate.Location = New System.Drawing.Point(3, 696)
        Me.Lbl_CostRate.Name = "Lbl_CostRate"
        Me.Lbl_CostRate.Size = New System.Drawing.Size(73, 26)
        Me.Lbl_CostRate.TabIndex = 220
        Me.Lbl_CostRate.Text = "Cost Rate"
        Me.Lbl_CostRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_MinRate
        '
        Me.Lbl_MinRate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_MinRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_MinRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MinRate.Location = New System.Drawing.Point(5, 618)
        Me.Lbl_MinRate.Name = "Lbl_MinRate"
        Me.Lbl_MinRate.Size = New System.Drawing.Size(74, 26)
        Me.Lbl_MinRate.TabIndex = 218
        Me.Lbl_MinRate.Text = "Min.Sell Rate"
        Me.Lbl_MinRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_BalQty
        '
        Me.Lbl_BalQty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BalQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_BalQty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BalQty.Location = New System.Drawing.Point(3, 670)
        Me.Lbl_BalQty.Name = "Lbl_BalQty"
        Me.Lbl_BalQty.Size = New System.Drawing.Size(73, 26)
        Me.Lbl_BalQty.TabIndex = 219
        Me.Lbl_BalQty.Text = "Bal.Qty"
        Me.Lbl_BalQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_MinRateC
        '
        Me.Txt_MinRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinRateC.BackColor = System.Drawing.Color.White
        Me.Txt_MinRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_MinRateC.Location = New System.Drawing.Point(87, 624)
        Me.Txt_MinRateC.Name = "Txt_MinRateC"
        Me.Txt_MinRateC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_MinRateC.TabIndex = 223
        Me.Txt_MinRateC.Text = "0"
        Me.Txt_MinRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_BalQtyC
        '
        Me.Txt_BalQtyC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_BalQtyC.BackColor = System.Drawing.Color.White
        Me.Txt_BalQtyC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_BalQtyC.Location = New System.Drawing.Point(87, 676)
        Me.Txt_BalQtyC.Name = "Txt_BalQtyC"
        Me.Txt_BalQtyC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_BalQtyC.TabIndex = 222
        Me.Txt_BalQtyC.Text = "0"
        Me.Txt_BalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_CostRateC
        '
        Me.Txt_CostRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostRateC.BackColor = System.Drawing.Color.White
        Me.Txt_CostRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CostRateC.Location = New System.Drawing.Point(87, 702)
        Me.Txt_CostRateC.Name = "Txt_CostRateC"
        Me.Txt_CostRateC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_CostRateC.TabIndex = 237
        Me.Txt_CostRateC.Text = "0"
        Me.Txt_CostRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_QtyType
        '
        Me.Cmb_QtyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_QtyType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_QtyType.FormattingEnabled = True
        Me.Cmb_QtyType.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_QtyType.Location = New System.Drawing.Point(87, 3)
        Me.Cmb_QtyType.Name = "Cmb_QtyType"
        Me.Cmb_QtyType.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_QtyType.TabIndex = 0
        '
        'Lbl_Carry
        '
        Me.Lbl_Carry.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Carry.AutoSize = True
        Me.Lbl_Carry.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Carry.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Carry.Location = New System.Drawing.Point(3, 729)
        Me.Lbl_Carry.Name = "Lbl_Carry"
        Me.Lbl_Carry.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_Carry.TabIndex = 13075
        Me.Lbl_Carry.Text = "Carry"
        Me.Lbl_Carry.Visible = False
        '
        'Txt_Carry
        '
        Me.Txt_Carry.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Carry.Location = New System.Drawing.Point(87, 725)
        Me.Txt_Carry.Name = "Txt_Carry"
        Me.Txt_Carry.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Carry.TabIndex = 22
        Me.Txt_Carry.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_Carry.Visible = False
        '
        'Cmb_UnitCarry
        '
        Me.Cmb_UnitCarry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitCarry.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitCarry.FormattingEnabled = True
        Me.Cmb_UnitCarry.Location = New System.Drawing.Point(169, 725)
        Me.Cmb_UnitCarry.Name = "Cmb_UnitCarry"
        Me.Cmb_UnitCarry.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitCarry.TabIndex = 23
        Me.Cmb_UnitCarry.Visible = False
        '
        'Txt_Zakat
        '
        Me.Txt_Zakat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Zakat.Location = New System.Drawing.Point(87, 753)
        Me.Txt_Zakat.Name = "Txt_Zakat"
        Me.Txt_Zakat.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Zakat.TabIndex = 24
        Me.Txt_Zakat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_Zakat.Visible = False
        '
        'Cmb_UnitZakat
        '
        Me.Cmb_UnitZakat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitZakat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitZakat.FormattingEnabled = True
        Me.Cmb_UnitZakat.Location = New System.Drawing.Point(169, 753)
        Me.Cmb_UnitZakat.Name = "Cmb_UnitZakat"
        Me.Cmb_UnitZakat.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitZakat.TabIndex = 25
        Me.Cmb_UnitZakat.Visible = False
        '
        'Lbl_Zakat
        '
        Me.Lbl_Zakat.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Zakat.AutoSize = True
        Me.Lbl_Zakat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Zakat.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Zakat.Location = New System.Drawing.Point(3, 757)
        Me.Lbl_Zakat.Name = "Lbl_Zakat"
        Me.Lbl_Zakat.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Zakat.TabIndex = 13078
        Me.Lbl_Zakat.Text = "Zakat"
        Me.Lbl_Zakat.Visible = False
        '
        'Txt_WastagePercentEditable
        '
        Me.Txt_WastagePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastagePercentEditable.Location = New System.Drawing.Point(87, 404)
        Me.Txt_WastagePercentEditable.Name = "Txt_WastagePercentEditable"
        Me.Txt_WastagePercentEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_WastagePercentEditable.TabIndex = 15
        Me.Txt_WastagePercentEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_WastagePercentEditable.Visible = False
        '
        'Cmb_UnitRate
        '
        Me.Cmb_UnitRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitRate.FormattingEnabled = True
        Me.Cmb_UnitRate.Location = New System.Drawing.Point(169, 537)
        Me.Cmb_UnitRate.Name = "Cmb_UnitRate"
        Me.Cmb_UnitRate.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitRate.TabIndex = 20
        '
        'Lbl_QtyForConversion
        '
        Me.Lbl_QtyForConversion.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_QtyForConversion.AutoSize = True
        Me.Lbl_QtyForConversion.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_QtyForConversion.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyForConversion.Location = New System.Drawing.Point(3, 140)
        Me.Lbl_QtyForConversion.Name = "Lbl_QtyForConversion"
        Me.Lbl_QtyForConversion.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_QtyForConversion.TabIndex = 220
        Me.Lbl_QtyForConversion.Text = "Qty. for Conv."
        '
        'Txt_QtyForConversion
        '
        Me.Txt_QtyForConversion.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_QtyForConversion.Location = New System.Drawing.Point(87, 136)
        Me.Txt_QtyForConversion.Name = "Txt_QtyForConversion"
        Me.Txt_QtyForConversion.Size = New System.Drawing.Size(76, 22)
        Me.Txt_QtyForConversion.TabIndex = 5
        Me.Txt_QtyForConversion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cmb_UnitForConversion
        '
        Me.Cmb_UnitForConversion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitForConversion.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitForConversion.FormattingEnabled = True
        Me.Cmb_UnitForConversion.Items.AddRange(New Object() {"Mtr>Yrd", "Yrd>Mtr"})
        Me.Cmb_UnitForConversion.Location = New System.Drawing.Point(169, 136)
        Me.Cmb_UnitForConversion.Name = "Cmb_UnitForConversion"
        Me.Cmb_UnitForConversion.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitForConversion.TabIndex = 6
        '
        'Txt_Qty2
        '
        Me.Txt_Qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty2.Location = New System.Drawing.Point(87, 58)
        Me.Txt_Qty2.Name = "Txt_Qty2"
        Me.Txt_Qty2.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Qty2.TabIndex = 2
        Me.Txt_Qty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_qty2
        '
        Me.Lbl_qty2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_qty2.AutoSize = True
        Me.Lbl_qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_qty2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_qty2.Location = New System.Drawing.Point(3, 62)
        Me.Lbl_qty2.Name = "Lbl_qty2"
        Me.Lbl_qty2.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_qty2.TabIndex = 217
        Me.Lbl_qty2.Text = "Qty2"
        '
        'Txt_Qty4
        '
        Me.Txt_Qty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty4.Location = New System.Drawing.Point(87, 30)
        Me.Txt_Qty4.Name = "Txt_Qty4"
        Me.Txt_Qty4.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Qty4.TabIndex = 1
        Me.Txt_Qty4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Qty4
        '
        Me.Lbl_Qty4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Qty4.AutoSize = True
        Me.Lbl_Qty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Qty4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Qty4.Location = New System.Drawing.Point(3, 34)
        Me.Lbl_Qty4.Name = "Lbl_Qty4"
        Me.Lbl_Qty4.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_Qty4.TabIndex = 5009
        Me.Lbl_Qty4.Text = "Qty4"
        '
        'Lbl_qty3
        '
        Me.Lbl_qty3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_qty3.AutoSize = True
        Me.Lbl_qty3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_qty3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_qty3.Location = New System.Drawing.Point(3, 168)
        Me.Lbl_qty3.Name = "Lbl_qty3"
        Me.Lbl_qty3.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_qty3.TabIndex = 218
        Me.Lbl_qty3.Text = "Qty3"
        '
        'Txt_Qty3
        '
        Me.Txt_Qty3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty3.Location = New System.Drawing.Point(87, 164)
        Me.Txt_Qty3.Name = "Txt_Qty3"
        Me.Txt_Qty3.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Qty3.TabIndex = 7
        Me.Txt_Qty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_LineTotalAfterQty4
        '
        Me.Txt_LineTotalAfterQty4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_LineTotalAfterQty4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Txt_LineTotalAfterQty4.ForeColor = System.Drawing.Color.Black
        Me.Txt_LineTotalAfterQty4.Location = New System.Drawing.Point(87, 215)
        Me.Txt_LineTotalAfterQty4.Name = "Txt_LineTotalAfterQty4"
        Me.Txt_LineTotalAfterQty4.Size = New System.Drawing.Size(76, 22)
        Me.Txt_LineTotalAfterQty4.TabIndex = 5010
        Me.Txt_LineTotalAfterQty4.Text = "0.00"
        Me.Txt_LineTotalAfterQty4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_LineTotalAfterQty4.Visible = False
        '
        'Txt_QtyForConvXqty4
        '
        Me.Txt_QtyForConvXqty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_QtyForConvXqty4.ForeColor = System.Drawing.Color.Green
        Me.Txt_QtyForConvXqty4.Location = New System.Drawing.Point(87, 189)
        Me.Txt_QtyForConvXqty4.Name = "Txt_QtyForConvXqty4"
        Me.Txt_QtyForConvXqty4.Size = New System.Drawing.Size(76, 22)
        Me.Txt_QtyForConvXqty4.TabIndex = 5009
        Me.Txt_QtyForConvXqty4.Text = "0"
        Me.Txt_QtyForConvXqty4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_QtyForConvXqty4
        '
        Me.Lbl_QtyForConvXqty4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_QtyForConvXqty4.AutoSize = True
        Me.Lbl_QtyForConvXqty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_QtyForConvXqty4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyForConvXqty4.Location = New System.Drawing.Point(3, 189)
        Me.Lbl_QtyForConvXqty4.Name = "Lbl_QtyForConvXqty4"
        Me.Lbl_QtyForConvXqty4.Size = New System.Drawing.Size(73, 26)
        Me.Lbl_QtyForConvXqty4.TabIndex = 5010
        Me.Lbl_QtyForConvXqty4.Text = "QtyForConvXqty4"
        '
        'Lbl_QtyxQty4
        '
        Me.Lbl_QtyxQty4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_QtyxQty4.AutoSize = True
        Me.Lbl_QtyxQty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_QtyxQty4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyxQty4.Location = New System.Drawing.Point(3, 115)
        Me.Lbl_QtyxQty4.Name = "Lbl_QtyxQty4"
        Me.Lbl_QtyxQty4.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_QtyxQty4.TabIndex = 5009
        Me.Lbl_QtyxQty4.Text = "QtyxQty4"
        '
        'Txt_QtyxQty4
        '
        Me.Txt_QtyxQty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_QtyxQty4.ForeColor = System.Drawing.Color.Blue
        Me.Txt_QtyxQty4.Location = New System.Drawing.Point(87, 111)
        Me.Txt_QtyxQty4.Name = "Txt_QtyxQty4"
        Me.Txt_QtyxQty4.Size = New System.Drawing.Size(76, 22)
        Me.Txt_QtyxQty4.TabIndex = 5010
        Me.Txt_QtyxQty4.Text = "0"
        Me.Txt_QtyxQty4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Tax2Percent
        '
        Me.Lbl_Tax2Percent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Tax2Percent.AutoSize = True
        Me.Lbl_Tax2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Tax2Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax2Percent.Location = New System.Drawing.Point(158, 266)
        Me.Lbl_Tax2Percent.Name = "Lbl_Tax2Percent"
        Me.Lbl_Tax2Percent.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_Tax2Percent.TabIndex = 218
        Me.Lbl_Tax2Percent.Text = "Add: Tax(2) %"
        '
        'Txt_Tax2Percent
        '
        Me.Txt_Tax2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Tax2Percent.Location = New System.Drawing.Point(258, 263)
        Me.Txt_Tax2Percent.Name = "Txt_Tax2Percent"
        Me.Txt_Tax2Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Tax2Percent.TabIndex = 12
        Me.Txt_Tax2Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Tax2Value
        '
        Me.Lbl_Tax2Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Tax2Value.AutoSize = True
        Me.Lbl_Tax2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Tax2Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax2Value.Location = New System.Drawing.Point(329, 266)
        Me.Lbl_Tax2Value.Name = "Lbl_Tax2Value"
        Me.Lbl_Tax2Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Tax2Value.TabIndex = 220
        Me.Lbl_Tax2Value.Text = "Value"
        '
        'Txt_Tax2Value
        '
        Me.Txt_Tax2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Tax2Value.Location = New System.Drawing.Point(370, 263)
        Me.Txt_Tax2Value.Name = "Txt_Tax2Value"
        Me.Txt_Tax2Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Tax2Value.TabIndex = 13
        Me.Txt_Tax2Value.TabStop = False
        Me.Txt_Tax2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cancel.ForeColor = System.Drawing.Color.White
        Me.Cancel.Location = New System.Drawing.Point(188, 0)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 28)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "&Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Save
        '
        Me.Cmd_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Save.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Save.ForeColor = System.Drawing.Color.White
        Me.Cmd_Save.Location = New System.Drawing.Point(0, 0)
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(94, 28)
        Me.Cmd_Save.TabIndex = 2
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Save.UseVisualStyleBackColor = False
        '
        'Cmd_SaveNew
        '
        Me.Cmd_SaveNew.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_SaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SaveNew.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_SaveNew.ForeColor = System.Drawing.Color.White
    End Sub

End Class
