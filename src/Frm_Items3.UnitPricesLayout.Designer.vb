Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        '
        'Txt_Multiplier3
        '
        Me.Txt_Multiplier3.Text = "1"
        Me.Txt_Multiplier3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Multiplier3.WordWrap = False
        '
        'Txt_Multiplier2
        '
        Me.Txt_Multiplier2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Multiplier2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Multiplier2.Location = New System.Drawing.Point(263, 55)
        Me.Txt_Multiplier2.Name = "Txt_Multiplier2"
        Me.Txt_Multiplier2.Size = New System.Drawing.Size(75, 22)
        Me.Txt_Multiplier2.TabIndex = 17
        Me.Txt_Multiplier2.Text = "1"
        Me.Txt_Multiplier2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Multiplier2.WordWrap = False
        '
        'Txt_Multiplier1
        '
        Me.Txt_Multiplier1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Multiplier1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Multiplier1.Location = New System.Drawing.Point(263, 29)
        Me.Txt_Multiplier1.Name = "Txt_Multiplier1"
        Me.Txt_Multiplier1.Size = New System.Drawing.Size(75, 22)
        Me.Txt_Multiplier1.TabIndex = 3
        Me.Txt_Multiplier1.Text = "1"
        Me.Txt_Multiplier1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Multiplier1.WordWrap = False
        '
        'Txt_RetailPrice3
        '
        Me.Txt_RetailPrice3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice3.Location = New System.Drawing.Point(615, 81)
        Me.Txt_RetailPrice3.Name = "Txt_RetailPrice3"
        Me.Txt_RetailPrice3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_RetailPrice3.TabIndex = 35
        Me.Txt_RetailPrice3.Text = "0"
        Me.Txt_RetailPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_RetailPrice2
        '
        Me.Txt_RetailPrice2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice2.Location = New System.Drawing.Point(615, 55)
        Me.Txt_RetailPrice2.Name = "Txt_RetailPrice2"
        Me.Txt_RetailPrice2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_RetailPrice2.TabIndex = 21
        Me.Txt_RetailPrice2.Text = "0"
        Me.Txt_RetailPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_RetailPrice1
        '
        Me.Txt_RetailPrice1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice1.Location = New System.Drawing.Point(615, 29)
        Me.Txt_RetailPrice1.Name = "Txt_RetailPrice1"
        Me.Txt_RetailPrice1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_RetailPrice1.TabIndex = 7
        Me.Txt_RetailPrice1.Text = "0"
        Me.Txt_RetailPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice1
        '
        Me.Txt_DiscPrice1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice1.Location = New System.Drawing.Point(721, 29)
        Me.Txt_DiscPrice1.Name = "Txt_DiscPrice1"
        Me.Txt_DiscPrice1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_DiscPrice1.TabIndex = 8
        Me.Txt_DiscPrice1.Text = "0"
        Me.Txt_DiscPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice2
        '
        Me.Txt_DiscPrice2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice2.Location = New System.Drawing.Point(721, 55)
        Me.Txt_DiscPrice2.Name = "Txt_DiscPrice2"
        Me.Txt_DiscPrice2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_DiscPrice2.TabIndex = 22
        Me.Txt_DiscPrice2.Text = "0"
        Me.Txt_DiscPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice3
        '
        Me.Txt_DiscPrice3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice3.Location = New System.Drawing.Point(721, 81)
        Me.Txt_DiscPrice3.Name = "Txt_DiscPrice3"
        Me.Txt_DiscPrice3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_DiscPrice3.TabIndex = 36
        Me.Txt_DiscPrice3.Text = "0"
        Me.Txt_DiscPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice4
        '
        Me.Txt_DiscPrice4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice4.Location = New System.Drawing.Point(721, 107)
        Me.Txt_DiscPrice4.Name = "Txt_DiscPrice4"
        Me.Txt_DiscPrice4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_DiscPrice4.TabIndex = 50
        Me.Txt_DiscPrice4.Text = "0"
        Me.Txt_DiscPrice4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice1
        '
        Me.Txt_CostPrice1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice1.Location = New System.Drawing.Point(827, 29)
        Me.Txt_CostPrice1.Name = "Txt_CostPrice1"
        Me.Txt_CostPrice1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_CostPrice1.TabIndex = 9
        Me.Txt_CostPrice1.Text = "0"
        Me.Txt_CostPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice2
        '
        Me.Txt_CostPrice2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice2.Location = New System.Drawing.Point(827, 55)
        Me.Txt_CostPrice2.Name = "Txt_CostPrice2"
        Me.Txt_CostPrice2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_CostPrice2.TabIndex = 23
        Me.Txt_CostPrice2.Text = "0"
        Me.Txt_CostPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice3
        '
        Me.Txt_CostPrice3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice3.Location = New System.Drawing.Point(827, 81)
        Me.Txt_CostPrice3.Name = "Txt_CostPrice3"
        Me.Txt_CostPrice3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_CostPrice3.TabIndex = 37
        Me.Txt_CostPrice3.Text = "0"
        Me.Txt_CostPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice4
        '
        Me.Txt_CostPrice4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice4.Location = New System.Drawing.Point(827, 107)
        Me.Txt_CostPrice4.Name = "Txt_CostPrice4"
        Me.Txt_CostPrice4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_CostPrice4.TabIndex = 51
        Me.Txt_CostPrice4.Text = "0"
        Me.Txt_CostPrice4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_RetailPrice4
        '
        Me.Txt_RetailPrice4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice4.Location = New System.Drawing.Point(615, 107)
        Me.Txt_RetailPrice4.Name = "Txt_RetailPrice4"
        Me.Txt_RetailPrice4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_RetailPrice4.TabIndex = 49
        Me.Txt_RetailPrice4.Text = "0"
        Me.Txt_RetailPrice4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_CostBox
        '
        Me.Lbl_CostBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_CostBox.AutoSize = True
        Me.Lbl_CostBox.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_CostBox.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CostBox.Location = New System.Drawing.Point(848, 6)
        Me.Lbl_CostBox.Name = "Lbl_CostBox"
        Me.Lbl_CostBox.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_CostBox.TabIndex = 8001
        Me.Lbl_CostBox.Text = "Cost Price"
        Me.Lbl_CostBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Unit1
        '
        Me.Lbl_Unit1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit1.AutoSize = True
        Me.Lbl_Unit1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit1.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Unit1.Name = "Lbl_Unit1"
        Me.Lbl_Unit1.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit1.TabIndex = 8001
        Me.Lbl_Unit1.Text = "0"
        '
        'Lbl_Unit2
        '
        Me.Lbl_Unit2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit2.AutoSize = True
        Me.Lbl_Unit2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit2.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_Unit2.Name = "Lbl_Unit2"
        Me.Lbl_Unit2.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit2.TabIndex = 8001
        Me.Lbl_Unit2.Text = "0"
        '
        'Lbl_Unit3
        '
        Me.Lbl_Unit3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit3.AutoSize = True
        Me.Lbl_Unit3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit3.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_Unit3.Name = "Lbl_Unit3"
        Me.Lbl_Unit3.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit3.TabIndex = 8001
        Me.Lbl_Unit3.Text = "0"
        '
        'Lbl_Unit4
        '
        Me.Lbl_Unit4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit4.AutoSize = True
        Me.Lbl_Unit4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit4.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Unit4.Name = "Lbl_Unit4"
        Me.Lbl_Unit4.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit4.TabIndex = 8001
        Me.Lbl_Unit4.Text = "0"
        '
        'Lbl_ScanCodes
        '
        Me.Lbl_ScanCodes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_ScanCodes.AutoSize = True
        Me.Lbl_ScanCodes.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_ScanCodes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ScanCodes.Location = New System.Drawing.Point(1426, 6)
        Me.Lbl_ScanCodes.Name = "Lbl_ScanCodes"
        Me.Lbl_ScanCodes.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_ScanCodes.TabIndex = 8001
        Me.Lbl_ScanCodes.Text = "Scan Codes"
        Me.Lbl_ScanCodes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ScanCodesUnit2
        '
        Me.Cmd_ScanCodesUnit2.AutoSize = True
        Me.Cmd_ScanCodesUnit2.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ScanCodesUnit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ScanCodesUnit2.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ScanCodesUnit2.ForeColor = System.Drawing.Color.White
        Me.Cmd_ScanCodesUnit2.Location = New System.Drawing.Point(1426, 55)
        Me.Cmd_ScanCodesUnit2.Name = "Cmd_ScanCodesUnit2"
        Me.Cmd_ScanCodesUnit2.Size = New System.Drawing.Size(27, 20)
        Me.Cmd_ScanCodesUnit2.TabIndex = 27
        Me.Cmd_ScanCodesUnit2.Text = ". . ."
        Me.Cmd_ScanCodesUnit2.UseVisualStyleBackColor = False
        '
        'Cmd_ScanCodesUnit3
        '
        Me.Cmd_ScanCodesUnit3.AutoSize = True
        Me.Cmd_ScanCodesUnit3.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ScanCodesUnit3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ScanCodesUnit3.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ScanCodesUnit3.ForeColor = System.Drawing.Color.White
        Me.Cmd_ScanCodesUnit3.Location = New System.Drawing.Point(1426, 81)
        Me.Cmd_ScanCodesUnit3.Name = "Cmd_ScanCodesUnit3"
        Me.Cmd_ScanCodesUnit3.Size = New System.Drawing.Size(27, 20)
        Me.Cmd_ScanCodesUnit3.TabIndex = 40
        Me.Cmd_ScanCodesUnit3.Text = ". . ."
        Me.Cmd_ScanCodesUnit3.UseVisualStyleBackColor = False
        '
        'Cmd_ScanCodesUnit4
        '
        Me.Cmd_ScanCodesUnit4.AutoSize = True
        Me.Cmd_ScanCodesUnit4.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ScanCodesUnit4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ScanCodesUnit4.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ScanCodesUnit4.ForeColor = System.Drawing.Color.White
        Me.Cmd_ScanCodesUnit4.Location = New System.Drawing.Point(1426, 107)
        Me.Cmd_ScanCodesUnit4.Name = "Cmd_ScanCodesUnit4"
        Me.Cmd_ScanCodesUnit4.Size = New System.Drawing.Size(27, 20)
        Me.Cmd_ScanCodesUnit4.TabIndex = 53
        Me.Cmd_ScanCodesUnit4.Text = ". . ."
        Me.Cmd_ScanCodesUnit4.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 8001
        Me.Label3.Text = "Unit Details"
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Currency.Location = New System.Drawing.Point(219, 6)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Currency.TabIndex = 8001
        Me.Lbl_Currency.Text = "Curr."
        Me.Lbl_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Curr2
        '
        Me.Txt_Curr2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Curr2.AutoSize = True
        Me.Txt_Curr2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Curr2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Curr2.Location = New System.Drawing.Point(219, 58)
        Me.Txt_Curr2.Name = "Txt_Curr2"
        Me.Txt_Curr2.Size = New System.Drawing.Size(32, 13)
        Me.Txt_Curr2.TabIndex = 8001
        Me.Txt_Curr2.Text = "Curr."
        Me.Txt_Curr2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Curr3
        '
        Me.Txt_Curr3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Curr3.AutoSize = True
        Me.Txt_Curr3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Curr3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Curr3.Location = New System.Drawing.Point(219, 84)
        Me.Txt_Curr3.Name = "Txt_Curr3"
        Me.Txt_Curr3.Size = New System.Drawing.Size(32, 13)
        Me.Txt_Curr3.TabIndex = 8001
        Me.Txt_Curr3.Text = "Curr."
        Me.Txt_Curr3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Curr4
        '
        Me.Txt_Curr4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Curr4.AutoSize = True
        Me.Txt_Curr4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Curr4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Curr4.Location = New System.Drawing.Point(219, 110)
        Me.Txt_Curr4.Name = "Txt_Curr4"
        Me.Txt_Curr4.Size = New System.Drawing.Size(32, 13)
        Me.Txt_Curr4.TabIndex = 8001
        Me.Txt_Curr4.Text = "Curr."
        Me.Txt_Curr4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_WeightNet
        '
        Me.Lbl_WeightNet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_WeightNet.AutoSize = True
        Me.Lbl_WeightNet.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_WeightNet.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WeightNet.Location = New System.Drawing.Point(1010, 6)
        Me.Lbl_WeightNet.Name = "Lbl_WeightNet"
        Me.Lbl_WeightNet.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_WeightNet.TabIndex = 8004
        Me.Lbl_WeightNet.Text = "Weight Net"
        Me.Lbl_WeightNet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_WeightNet1
        '
        Me.Txt_WeightNet1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightNet1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightNet1.Location = New System.Drawing.Point(993, 29)
        Me.Txt_WeightNet1.Name = "Txt_WeightNet1"
        Me.Txt_WeightNet1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightNet1.TabIndex = 11
        Me.Txt_WeightNet1.Text = "0"
        Me.Txt_WeightNet1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightNet2
        '
        Me.Txt_WeightNet2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightNet2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightNet2.Location = New System.Drawing.Point(993, 55)
        Me.Txt_WeightNet2.Name = "Txt_WeightNet2"
        Me.Txt_WeightNet2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightNet2.TabIndex = 25
        Me.Txt_WeightNet2.Text = "0"
        Me.Txt_WeightNet2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightNet3
        '
        Me.Txt_WeightNet3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightNet3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightNet3.Location = New System.Drawing.Point(993, 81)
        Me.Txt_WeightNet3.Name = "Txt_WeightNet3"
        Me.Txt_WeightNet3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightNet3.TabIndex = 39
        Me.Txt_WeightNet3.Text = "0"
        Me.Txt_WeightNet3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightNet4
        '
        Me.Txt_WeightNet4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightNet4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightNet4.Location = New System.Drawing.Point(993, 107)
        Me.Txt_WeightNet4.Name = "Txt_WeightNet4"
        Me.Txt_WeightNet4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightNet4.TabIndex = 53
        Me.Txt_WeightNet4.Text = "0"
        Me.Txt_WeightNet4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_WeightTare
        '
        Me.Lbl_WeightTare.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_WeightTare.AutoSize = True
        Me.Lbl_WeightTare.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_WeightTare.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WeightTare.Location = New System.Drawing.Point(1114, 6)
        Me.Lbl_WeightTare.Name = "Lbl_WeightTare"
        Me.Lbl_WeightTare.Size = New System.Drawing.Size(69, 13)
        Me.Lbl_WeightTare.TabIndex = 8003
        Me.Lbl_WeightTare.Text = "Weight Tare"
        Me.Lbl_WeightTare.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_WeightTare1
        '
        Me.Txt_WeightTare1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightTare1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightTare1.Location = New System.Drawing.Point(1099, 29)
        Me.Txt_WeightTare1.Name = "Txt_WeightTare1"
        Me.Txt_WeightTare1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightTare1.TabIndex = 12
        Me.Txt_WeightTare1.Text = "0"
        Me.Txt_WeightTare1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightTare2
        '
        Me.Txt_WeightTare2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightTare2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightTare2.Location = New System.Drawing.Point(1099, 55)
        Me.Txt_WeightTare2.Name = "Txt_WeightTare2"
        Me.Txt_WeightTare2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightTare2.TabIndex = 26
        Me.Txt_WeightTare2.Text = "0"
        Me.Txt_WeightTare2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightTare3
        '
        Me.Txt_WeightTare3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightTare3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightTare3.Location = New System.Drawing.Point(1099, 81)
        Me.Txt_WeightTare3.Name = "Txt_WeightTare3"
        Me.Txt_WeightTare3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightTare3.TabIndex = 40
        Me.Txt_WeightTare3.Text = "0"
        Me.Txt_WeightTare3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightTare4
        '
        Me.Txt_WeightTare4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightTare4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightTare4.Location = New System.Drawing.Point(1099, 107)
        Me.Txt_WeightTare4.Name = "Txt_WeightTare4"
        Me.Txt_WeightTare4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightTare4.TabIndex = 54
        Me.Txt_WeightTare4.Text = "0"
        Me.Txt_WeightTare4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_MinSelling
        '
        Me.Lbl_MinSelling.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_MinSelling.AutoSize = True
        Me.Lbl_MinSelling.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_MinSelling.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MinSelling.Location = New System.Drawing.Point(530, 6)
        Me.Lbl_MinSelling.Name = "Lbl_MinSelling"
        Me.Lbl_MinSelling.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_MinSelling.TabIndex = 8001
        Me.Lbl_MinSelling.Text = "Min. Price"
        Me.Lbl_MinSelling.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_MinPrice1
        '
        Me.Txt_MinPrice1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice1.Location = New System.Drawing.Point(509, 29)
        Me.Txt_MinPrice1.Name = "Txt_MinPrice1"
        Me.Txt_MinPrice1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MinPrice1.TabIndex = 6
        Me.Txt_MinPrice1.Text = "0"
        Me.Txt_MinPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MinPrice2
        '
        Me.Txt_MinPrice2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice2.Location = New System.Drawing.Point(509, 55)
        Me.Txt_MinPrice2.Name = "Txt_MinPrice2"
        Me.Txt_MinPrice2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MinPrice2.TabIndex = 20
        Me.Txt_MinPrice2.Text = "0"
        Me.Txt_MinPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MinPrice3
        '
        Me.Txt_MinPrice3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice3.Location = New System.Drawing.Point(509, 81)
        Me.Txt_MinPrice3.Name = "Txt_MinPrice3"
        Me.Txt_MinPrice3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MinPrice3.TabIndex = 34
        Me.Txt_MinPrice3.Text = "0"
        Me.Txt_MinPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MinPrice4
        '
        Me.Txt_MinPrice4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice4.Location = New System.Drawing.Point(509, 107)
        Me.Txt_MinPrice4.Name = "Txt_MinPrice4"
        Me.Txt_MinPrice4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MinPrice4.TabIndex = 48
        Me.Txt_MinPrice4.Text = "0"
        Me.Txt_MinPrice4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_Params
        '
        Me.Panel_Params.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Params.Controls.Add(Me.Lbl_ItemNameTestParms)
        Me.Panel_Params.Controls.Add(Me.Tb_TestParams)
        Me.Panel_Params.Controls.Add(Me.Grd_TestParams)
        Me.Panel_Params.ForeColor = System.Drawing.Color.Black
        Me.Panel_Params.Location = New System.Drawing.Point(1038, 50)
        Me.Panel_Params.Name = "Panel_Params"
        Me.Panel_Params.Size = New System.Drawing.Size(368, 263)
        Me.Panel_Params.TabIndex = 13065
        '
        'Lbl_ItemNameTestParms
        '
        Me.Lbl_ItemNameTestParms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameTestParms.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameTestParms.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameTestParms.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameTestParms.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ItemNameTestParms.Name = "Lbl_ItemNameTestParms"
        Me.Lbl_ItemNameTestParms.Size = New System.Drawing.Size(365, 20)
        Me.Lbl_ItemNameTestParms.TabIndex = 5004
        Me.Lbl_ItemNameTestParms.Text = "Lbl_ItemNameTestParms"
        Me.Lbl_ItemNameTestParms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_TestParams
        '
        Me.Tb_TestParams.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_TestParams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TestParams.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_TestParams.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddItemsTestParamD, Me.Tb_DeleteItemsTestParamD, Me.Tb_EditItemsTestParamD})
        Me.Tb_TestParams.Location = New System.Drawing.Point(3, 30)
        Me.Tb_TestParams.Name = "Tb_TestParams"
        Me.Tb_TestParams.Size = New System.Drawing.Size(114, 25)
        Me.Tb_TestParams.TabIndex = 13
        Me.Tb_TestParams.Text = "ToolStrip3"
        '
        'Tb_AddItemsTestParamD
        '
        Me.Tb_AddItemsTestParamD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_AddItemsTestParamD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddItemsTestParamD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddItemsTestParamD.Image = CType(resources.GetObject("Tb_AddItemsTestParamD.Image"), System.Drawing.Image)
        Me.Tb_AddItemsTestParamD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddItemsTestParamD.Name = "Tb_AddItemsTestParamD"
        Me.Tb_AddItemsTestParamD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddItemsTestParamD.Text = "&Add"
        '
        'Tb_DeleteItemsTestParamD
        '
        Me.Tb_DeleteItemsTestParamD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_DeleteItemsTestParamD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteItemsTestParamD.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteItemsTestParamD.Image = CType(resources.GetObject("Tb_DeleteItemsTestParamD.Image"), System.Drawing.Image)
        Me.Tb_DeleteItemsTestParamD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteItemsTestParamD.Name = "Tb_DeleteItemsTestParamD"
        Me.Tb_DeleteItemsTestParamD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteItemsTestParamD.Text = "&Delete"
        '
        'Tb_EditItemsTestParamD
        '
        Me.Tb_EditItemsTestParamD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_EditItemsTestParamD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditItemsTestParamD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditItemsTestParamD.Image = CType(resources.GetObject("Tb_EditItemsTestParamD.Image"), System.Drawing.Image)
        Me.Tb_EditItemsTestParamD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditItemsTestParamD.Name = "Tb_EditItemsTestParamD"
        Me.Tb_EditItemsTestParamD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditItemsTestParamD.Text = "&Edit"
        '
        'Grd_TestParams
        '
        Me.Grd_TestParams.AllowUserToAddRows = False
        Me.Grd_TestParams.AllowUserToDeleteRows = False
        Me.Grd_TestParams.AllowUserToResizeColumns = False
        Me.Grd_TestParams.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_TestParams.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_TestParams.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_TestParams.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_TestParams.Location = New System.Drawing.Point(3, 58)
        Me.Grd_TestParams.MultiSelect = False
        Me.Grd_TestParams.Name = "Grd_TestParams"
        Me.Grd_TestParams.ReadOnly = True
        Me.Grd_TestParams.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_TestParams.Size = New System.Drawing.Size(362, 202)
        Me.Grd_TestParams.TabIndex = 12
        '
        'Tlp_Sizes
        '
        Me.Tlp_Sizes.AutoSize = True
        Me.Tlp_Sizes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Sizes.ColumnCount = 7
        Me.Tlp_Sizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.Tlp_Sizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Sizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_Sizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.Tlp_Sizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_Sizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.Tlp_Sizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId25, 0, 25)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId24, 0, 24)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId23, 0, 23)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId22, 0, 22)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId21, 0, 21)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId20, 0, 20)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId19, 0, 19)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId18, 0, 18)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId17, 0, 17)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId16, 0, 16)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId15, 0, 15)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId14, 0, 14)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId13, 0, 13)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId12, 0, 12)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId11, 0, 11)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent25, 6, 25)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent24, 6, 24)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent23, 6, 23)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent22, 6, 22)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent21, 6, 21)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent20, 6, 20)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent19, 6, 19)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent18, 6, 18)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent17, 6, 17)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent16, 6, 16)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent15, 6, 15)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent14, 6, 14)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent13, 6, 13)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent12, 6, 12)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent11, 6, 11)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate25, 5, 25)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate24, 5, 24)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate22, 5, 22)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate21, 5, 21)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate20, 5, 20)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate19, 5, 19)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate18, 5, 18)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate17, 5, 17)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate16, 5, 16)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate15, 5, 15)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate14, 5, 14)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate13, 5, 13)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate12, 5, 12)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate11, 5, 11)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate25, 4, 25)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate24, 4, 24)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate23, 4, 23)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate22, 4, 22)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate21, 4, 21)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate20, 4, 20)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate19, 4, 19)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate18, 4, 18)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate17, 4, 17)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate16, 4, 16)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate15, 4, 15)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate14, 4, 14)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate13, 4, 13)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate12, 4, 12)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate11, 4, 11)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate25, 3, 25)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate24, 3, 24)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate23, 3, 23)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate22, 3, 22)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate21, 3, 21)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate20, 3, 20)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate19, 3, 19)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate18, 3, 18)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate17, 3, 17)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate16, 3, 16)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate15, 3, 15)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate14, 3, 14)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate13, 3, 13)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate12, 3, 12)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate11, 3, 11)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP25, 2, 25)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP24, 2, 24)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP22, 2, 22)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP23, 2, 23)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP21, 2, 21)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP20, 2, 20)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP19, 2, 19)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP18, 2, 18)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP17, 2, 17)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP16, 2, 16)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP15, 2, 15)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP14, 2, 14)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP13, 2, 13)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP12, 2, 12)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP11, 2, 11)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size25, 1, 25)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size24, 1, 24)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size23, 1, 23)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size22, 1, 22)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size21, 1, 21)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size20, 1, 20)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size19, 1, 19)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size18, 1, 18)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size17, 1, 17)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size16, 1, 16)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size15, 1, 15)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size14, 1, 14)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size13, 1, 13)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size12, 1, 12)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size11, 1, 11)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId6, 0, 6)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId7, 0, 7)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId8, 0, 8)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId9, 0, 9)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId10, 0, 10)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId5, 0, 5)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent10, 6, 10)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate10, 5, 10)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent9, 6, 9)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate9, 5, 9)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent8, 6, 8)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate8, 5, 8)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent7, 6, 7)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate7, 5, 7)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent6, 6, 6)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent5, 6, 5)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate10, 4, 10)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate9, 4, 9)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate8, 4, 8)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate7, 4, 7)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate6, 5, 6)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate5, 5, 5)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate6, 4, 6)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate5, 4, 5)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate10, 3, 10)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate9, 3, 9)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate8, 3, 8)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate7, 3, 7)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate6, 3, 6)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate5, 3, 5)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP10, 2, 10)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size10, 1, 10)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP9, 2, 9)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP8, 2, 8)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP7, 2, 7)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP6, 2, 6)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP5, 2, 5)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size9, 1, 9)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size8, 1, 8)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size7, 1, 7)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size6, 1, 6)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size5, 1, 5)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent4, 6, 4)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent3, 6, 3)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent2, 6, 2)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesProfitPercent1, 6, 1)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizesProfitPercent, 6, 0)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size4, 1, 4)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size3, 1, 3)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size2, 1, 2)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_Size1, 1, 1)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizesMRP, 2, 0)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizesDiscRate, 3, 0)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP3, 2, 3)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP2, 2, 2)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP1, 2, 1)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate1, 3, 1)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate2, 3, 2)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate3, 3, 3)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesDiscRate4, 3, 4)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizesMinRate, 4, 0)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate2, 4, 2)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate3, 4, 3)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate4, 4, 4)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate1, 5, 1)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate2, 5, 2)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate3, 5, 3)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate4, 5, 4)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMRP4, 2, 4)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesMinRate1, 4, 1)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizesCostRate, 5, 0)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId1, 0, 1)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId2, 0, 2)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId3, 0, 3)
        Me.Tlp_Sizes.Controls.Add(Me.Lbl_SizeId4, 0, 4)
        Me.Tlp_Sizes.Controls.Add(Me.Label35, 1, 0)
        Me.Tlp_Sizes.Controls.Add(Me.Txt_SizesCostRate23, 5, 23)
        Me.Tlp_Sizes.Location = New System.Drawing.Point(659, -96)
        Me.Tlp_Sizes.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Sizes.Name = "Tlp_Sizes"
        Me.Tlp_Sizes.RowCount = 26
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sizes.Size = New System.Drawing.Size(360, 676)
        Me.Tlp_Sizes.TabIndex = 14
        '
        'Lbl_SizeId25
        '
        Me.Lbl_SizeId25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId25.AutoSize = True
        Me.Lbl_SizeId25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId25.Location = New System.Drawing.Point(3, 656)
        Me.Lbl_SizeId25.Name = "Lbl_SizeId25"
        Me.Lbl_SizeId25.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId25.TabIndex = 8003
        Me.Lbl_SizeId25.Text = "0"
        '
        'Lbl_SizeId24
        '
        Me.Lbl_SizeId24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId24.AutoSize = True
        Me.Lbl_SizeId24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId24.Location = New System.Drawing.Point(3, 630)
        Me.Lbl_SizeId24.Name = "Lbl_SizeId24"
    End Sub

End Class
