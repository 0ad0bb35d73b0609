Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        'Txt_SizesMRP13
        '
        Me.Txt_SizesMRP13.Location = New System.Drawing.Point(73, 341)
        Me.Txt_SizesMRP13.Name = "Txt_SizesMRP13"
        Me.Txt_SizesMRP13.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP13.TabIndex = 13065
        Me.Txt_SizesMRP13.Text = "0"
        Me.Txt_SizesMRP13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP12
        '
        Me.Txt_SizesMRP12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP12.Location = New System.Drawing.Point(73, 315)
        Me.Txt_SizesMRP12.Name = "Txt_SizesMRP12"
        Me.Txt_SizesMRP12.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP12.TabIndex = 13065
        Me.Txt_SizesMRP12.Text = "0"
        Me.Txt_SizesMRP12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP11
        '
        Me.Txt_SizesMRP11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP11.Location = New System.Drawing.Point(73, 289)
        Me.Txt_SizesMRP11.Name = "Txt_SizesMRP11"
        Me.Txt_SizesMRP11.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP11.TabIndex = 13065
        Me.Txt_SizesMRP11.Text = "0"
        Me.Txt_SizesMRP11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Size25
        '
        Me.Lbl_Size25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size25.AutoSize = True
        Me.Lbl_Size25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size25.Location = New System.Drawing.Point(3, 656)
        Me.Lbl_Size25.Name = "Lbl_Size25"
        Me.Lbl_Size25.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size25.TabIndex = 13065
        Me.Lbl_Size25.Text = "Size 10"
        '
        'Lbl_Size24
        '
        Me.Lbl_Size24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size24.AutoSize = True
        Me.Lbl_Size24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size24.Location = New System.Drawing.Point(3, 630)
        Me.Lbl_Size24.Name = "Lbl_Size24"
        Me.Lbl_Size24.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size24.TabIndex = 13065
        Me.Lbl_Size24.Text = "Size 10"
        '
        'Lbl_Size23
        '
        Me.Lbl_Size23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size23.AutoSize = True
        Me.Lbl_Size23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size23.Location = New System.Drawing.Point(3, 604)
        Me.Lbl_Size23.Name = "Lbl_Size23"
        Me.Lbl_Size23.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size23.TabIndex = 13065
        Me.Lbl_Size23.Text = "Size 10"
        '
        'Lbl_Size22
        '
        Me.Lbl_Size22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size22.AutoSize = True
        Me.Lbl_Size22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size22.Location = New System.Drawing.Point(3, 578)
        Me.Lbl_Size22.Name = "Lbl_Size22"
        Me.Lbl_Size22.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size22.TabIndex = 13065
        Me.Lbl_Size22.Text = "Size 10"
        '
        'Lbl_Size21
        '
        Me.Lbl_Size21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size21.AutoSize = True
        Me.Lbl_Size21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size21.Location = New System.Drawing.Point(3, 552)
        Me.Lbl_Size21.Name = "Lbl_Size21"
        Me.Lbl_Size21.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size21.TabIndex = 13065
        Me.Lbl_Size21.Text = "Size 10"
        '
        'Lbl_Size20
        '
        Me.Lbl_Size20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size20.AutoSize = True
        Me.Lbl_Size20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size20.Location = New System.Drawing.Point(3, 526)
        Me.Lbl_Size20.Name = "Lbl_Size20"
        Me.Lbl_Size20.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size20.TabIndex = 13065
        Me.Lbl_Size20.Text = "Size 10"
        '
        'Lbl_Size19
        '
        Me.Lbl_Size19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size19.AutoSize = True
        Me.Lbl_Size19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size19.Location = New System.Drawing.Point(3, 500)
        Me.Lbl_Size19.Name = "Lbl_Size19"
        Me.Lbl_Size19.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size19.TabIndex = 13065
        Me.Lbl_Size19.Text = "Size 10"
        '
        'Lbl_Size18
        '
        Me.Lbl_Size18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size18.AutoSize = True
        Me.Lbl_Size18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size18.Location = New System.Drawing.Point(3, 474)
        Me.Lbl_Size18.Name = "Lbl_Size18"
        Me.Lbl_Size18.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size18.TabIndex = 13065
        Me.Lbl_Size18.Text = "Size 10"
        '
        'Lbl_Size17
        '
        Me.Lbl_Size17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size17.AutoSize = True
        Me.Lbl_Size17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size17.Location = New System.Drawing.Point(3, 448)
        Me.Lbl_Size17.Name = "Lbl_Size17"
        Me.Lbl_Size17.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size17.TabIndex = 13065
        Me.Lbl_Size17.Text = "Size 10"
        '
        'Lbl_Size16
        '
        Me.Lbl_Size16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size16.AutoSize = True
        Me.Lbl_Size16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size16.Location = New System.Drawing.Point(3, 422)
        Me.Lbl_Size16.Name = "Lbl_Size16"
        Me.Lbl_Size16.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size16.TabIndex = 13065
        Me.Lbl_Size16.Text = "Size 10"
        '
        'Lbl_Size15
        '
        Me.Lbl_Size15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size15.AutoSize = True
        Me.Lbl_Size15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size15.Location = New System.Drawing.Point(3, 396)
        Me.Lbl_Size15.Name = "Lbl_Size15"
        Me.Lbl_Size15.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size15.TabIndex = 13065
        Me.Lbl_Size15.Text = "Size 10"
        '
        'Lbl_Size14
        '
        Me.Lbl_Size14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size14.AutoSize = True
        Me.Lbl_Size14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size14.Location = New System.Drawing.Point(3, 370)
        Me.Lbl_Size14.Name = "Lbl_Size14"
        Me.Lbl_Size14.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size14.TabIndex = 13065
        Me.Lbl_Size14.Text = "Size 10"
        '
        'Lbl_Size13
        '
        Me.Lbl_Size13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size13.AutoSize = True
        Me.Lbl_Size13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size13.Location = New System.Drawing.Point(3, 344)
        Me.Lbl_Size13.Name = "Lbl_Size13"
        Me.Lbl_Size13.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size13.TabIndex = 13065
        Me.Lbl_Size13.Text = "Size 10"
        '
        'Lbl_Size12
        '
        Me.Lbl_Size12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size12.AutoSize = True
        Me.Lbl_Size12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size12.Location = New System.Drawing.Point(3, 318)
        Me.Lbl_Size12.Name = "Lbl_Size12"
        Me.Lbl_Size12.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size12.TabIndex = 13065
        Me.Lbl_Size12.Text = "Size 10"
        '
        'Lbl_Size11
        '
        Me.Lbl_Size11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size11.AutoSize = True
        Me.Lbl_Size11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size11.Location = New System.Drawing.Point(3, 292)
        Me.Lbl_Size11.Name = "Lbl_Size11"
        Me.Lbl_Size11.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size11.TabIndex = 13065
        Me.Lbl_Size11.Text = "Size 10"
        '
        'Lbl_SizeId6
        '
        Me.Lbl_SizeId6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId6.AutoSize = True
        Me.Lbl_SizeId6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId6.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_SizeId6.Name = "Lbl_SizeId6"
        Me.Lbl_SizeId6.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId6.TabIndex = 8006
        Me.Lbl_SizeId6.Text = "0"
        '
        'Lbl_SizeId7
        '
        Me.Lbl_SizeId7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId7.AutoSize = True
        Me.Lbl_SizeId7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId7.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_SizeId7.Name = "Lbl_SizeId7"
        Me.Lbl_SizeId7.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId7.TabIndex = 8005
        Me.Lbl_SizeId7.Text = "0"
        '
        'Lbl_SizeId8
        '
        Me.Lbl_SizeId8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId8.AutoSize = True
        Me.Lbl_SizeId8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId8.Location = New System.Drawing.Point(3, 214)
        Me.Lbl_SizeId8.Name = "Lbl_SizeId8"
        Me.Lbl_SizeId8.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId8.TabIndex = 8004
        Me.Lbl_SizeId8.Text = "0"
        '
        'Lbl_SizeId9
        '
        Me.Lbl_SizeId9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId9.AutoSize = True
        Me.Lbl_SizeId9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId9.Location = New System.Drawing.Point(3, 240)
        Me.Lbl_SizeId9.Name = "Lbl_SizeId9"
        Me.Lbl_SizeId9.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId9.TabIndex = 8003
        Me.Lbl_SizeId9.Text = "0"
        '
        'Lbl_SizeId10
        '
        Me.Lbl_SizeId10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId10.AutoSize = True
        Me.Lbl_SizeId10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId10.Location = New System.Drawing.Point(3, 266)
        Me.Lbl_SizeId10.Name = "Lbl_SizeId10"
        Me.Lbl_SizeId10.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId10.TabIndex = 8002
        Me.Lbl_SizeId10.Text = "0"
        '
        'Lbl_SizeId5
        '
        Me.Lbl_SizeId5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId5.AutoSize = True
        Me.Lbl_SizeId5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId5.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_SizeId5.Name = "Lbl_SizeId5"
        Me.Lbl_SizeId5.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId5.TabIndex = 8007
        Me.Lbl_SizeId5.Text = "0"
        '
        'Txt_SizesProfitPercent10
        '
        Me.Txt_SizesProfitPercent10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent10.Location = New System.Drawing.Point(303, 263)
        Me.Txt_SizesProfitPercent10.Name = "Txt_SizesProfitPercent10"
        Me.Txt_SizesProfitPercent10.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent10.TabIndex = 49
        Me.Txt_SizesProfitPercent10.Text = "0"
        Me.Txt_SizesProfitPercent10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate10
        '
        Me.Txt_SizesCostRate10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate10.Location = New System.Drawing.Point(244, 263)
        Me.Txt_SizesCostRate10.Name = "Txt_SizesCostRate10"
        Me.Txt_SizesCostRate10.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate10.TabIndex = 48
        Me.Txt_SizesCostRate10.Text = "0"
        Me.Txt_SizesCostRate10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent9
        '
        Me.Txt_SizesProfitPercent9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent9.Location = New System.Drawing.Point(303, 237)
        Me.Txt_SizesProfitPercent9.Name = "Txt_SizesProfitPercent9"
        Me.Txt_SizesProfitPercent9.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent9.TabIndex = 44
        Me.Txt_SizesProfitPercent9.Text = "0"
        Me.Txt_SizesProfitPercent9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate9
        '
        Me.Txt_SizesCostRate9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate9.Location = New System.Drawing.Point(244, 237)
        Me.Txt_SizesCostRate9.Name = "Txt_SizesCostRate9"
        Me.Txt_SizesCostRate9.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate9.TabIndex = 43
        Me.Txt_SizesCostRate9.Text = "0"
        Me.Txt_SizesCostRate9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent8
        '
        Me.Txt_SizesProfitPercent8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent8.Location = New System.Drawing.Point(303, 211)
        Me.Txt_SizesProfitPercent8.Name = "Txt_SizesProfitPercent8"
        Me.Txt_SizesProfitPercent8.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent8.TabIndex = 39
        Me.Txt_SizesProfitPercent8.Text = "0"
        Me.Txt_SizesProfitPercent8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate8
        '
        Me.Txt_SizesCostRate8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate8.Location = New System.Drawing.Point(244, 211)
        Me.Txt_SizesCostRate8.Name = "Txt_SizesCostRate8"
        Me.Txt_SizesCostRate8.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate8.TabIndex = 38
        Me.Txt_SizesCostRate8.Text = "0"
        Me.Txt_SizesCostRate8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent7
        '
        Me.Txt_SizesProfitPercent7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent7.Location = New System.Drawing.Point(303, 185)
        Me.Txt_SizesProfitPercent7.Name = "Txt_SizesProfitPercent7"
        Me.Txt_SizesProfitPercent7.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent7.TabIndex = 34
        Me.Txt_SizesProfitPercent7.Text = "0"
        Me.Txt_SizesProfitPercent7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate7
        '
        Me.Txt_SizesCostRate7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate7.Location = New System.Drawing.Point(244, 185)
        Me.Txt_SizesCostRate7.Name = "Txt_SizesCostRate7"
        Me.Txt_SizesCostRate7.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate7.TabIndex = 33
        Me.Txt_SizesCostRate7.Text = "0"
        Me.Txt_SizesCostRate7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent6
        '
        Me.Txt_SizesProfitPercent6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent6.Location = New System.Drawing.Point(303, 159)
        Me.Txt_SizesProfitPercent6.Name = "Txt_SizesProfitPercent6"
        Me.Txt_SizesProfitPercent6.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent6.TabIndex = 29
        Me.Txt_SizesProfitPercent6.Text = "0"
        Me.Txt_SizesProfitPercent6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent5
        '
        Me.Txt_SizesProfitPercent5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent5.Location = New System.Drawing.Point(303, 133)
        Me.Txt_SizesProfitPercent5.Name = "Txt_SizesProfitPercent5"
        Me.Txt_SizesProfitPercent5.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent5.TabIndex = 24
        Me.Txt_SizesProfitPercent5.Text = "0"
        Me.Txt_SizesProfitPercent5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate10
        '
        Me.Txt_SizesMinRate10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate10.Location = New System.Drawing.Point(184, 263)
        Me.Txt_SizesMinRate10.Name = "Txt_SizesMinRate10"
        Me.Txt_SizesMinRate10.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate10.TabIndex = 47
        Me.Txt_SizesMinRate10.Text = "0"
        Me.Txt_SizesMinRate10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate9
        '
        Me.Txt_SizesMinRate9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate9.Location = New System.Drawing.Point(184, 237)
        Me.Txt_SizesMinRate9.Name = "Txt_SizesMinRate9"
        Me.Txt_SizesMinRate9.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate9.TabIndex = 42
        Me.Txt_SizesMinRate9.Text = "0"
        Me.Txt_SizesMinRate9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate8
        '
        Me.Txt_SizesMinRate8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate8.Location = New System.Drawing.Point(184, 211)
        Me.Txt_SizesMinRate8.Name = "Txt_SizesMinRate8"
        Me.Txt_SizesMinRate8.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate8.TabIndex = 37
        Me.Txt_SizesMinRate8.Text = "0"
        Me.Txt_SizesMinRate8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate7
        '
        Me.Txt_SizesMinRate7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate7.Location = New System.Drawing.Point(184, 185)
        Me.Txt_SizesMinRate7.Name = "Txt_SizesMinRate7"
        Me.Txt_SizesMinRate7.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate7.TabIndex = 32
        Me.Txt_SizesMinRate7.Text = "0"
        Me.Txt_SizesMinRate7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate6
        '
        Me.Txt_SizesCostRate6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate6.Location = New System.Drawing.Point(244, 159)
        Me.Txt_SizesCostRate6.Name = "Txt_SizesCostRate6"
        Me.Txt_SizesCostRate6.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate6.TabIndex = 28
        Me.Txt_SizesCostRate6.Text = "0"
        Me.Txt_SizesCostRate6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate5
        '
        Me.Txt_SizesCostRate5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate5.Location = New System.Drawing.Point(244, 133)
        Me.Txt_SizesCostRate5.Name = "Txt_SizesCostRate5"
        Me.Txt_SizesCostRate5.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate5.TabIndex = 23
        Me.Txt_SizesCostRate5.Text = "0"
        Me.Txt_SizesCostRate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate6
        '
        Me.Txt_SizesMinRate6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate6.Location = New System.Drawing.Point(184, 159)
        Me.Txt_SizesMinRate6.Name = "Txt_SizesMinRate6"
        Me.Txt_SizesMinRate6.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate6.TabIndex = 27
        Me.Txt_SizesMinRate6.Text = "0"
        Me.Txt_SizesMinRate6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate5
        '
        Me.Txt_SizesMinRate5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate5.Location = New System.Drawing.Point(184, 133)
        Me.Txt_SizesMinRate5.Name = "Txt_SizesMinRate5"
        Me.Txt_SizesMinRate5.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate5.TabIndex = 22
        Me.Txt_SizesMinRate5.Text = "0"
        Me.Txt_SizesMinRate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate10
        '
        Me.Txt_SizesDiscRate10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate10.Location = New System.Drawing.Point(128, 263)
        Me.Txt_SizesDiscRate10.Name = "Txt_SizesDiscRate10"
        Me.Txt_SizesDiscRate10.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate10.TabIndex = 46
        Me.Txt_SizesDiscRate10.Text = "0"
        Me.Txt_SizesDiscRate10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate9
        '
        Me.Txt_SizesDiscRate9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate9.Location = New System.Drawing.Point(128, 237)
        Me.Txt_SizesDiscRate9.Name = "Txt_SizesDiscRate9"
        Me.Txt_SizesDiscRate9.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate9.TabIndex = 41
        Me.Txt_SizesDiscRate9.Text = "0"
        Me.Txt_SizesDiscRate9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate8
        '
        Me.Txt_SizesDiscRate8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate8.Location = New System.Drawing.Point(128, 211)
        Me.Txt_SizesDiscRate8.Name = "Txt_SizesDiscRate8"
        Me.Txt_SizesDiscRate8.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate8.TabIndex = 36
        Me.Txt_SizesDiscRate8.Text = "0"
        Me.Txt_SizesDiscRate8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate7
        '
        Me.Txt_SizesDiscRate7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate7.Location = New System.Drawing.Point(128, 185)
        Me.Txt_SizesDiscRate7.Name = "Txt_SizesDiscRate7"
        Me.Txt_SizesDiscRate7.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate7.TabIndex = 31
        Me.Txt_SizesDiscRate7.Text = "0"
        Me.Txt_SizesDiscRate7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate6
        '
        Me.Txt_SizesDiscRate6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate6.Location = New System.Drawing.Point(128, 159)
        Me.Txt_SizesDiscRate6.Name = "Txt_SizesDiscRate6"
        Me.Txt_SizesDiscRate6.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate6.TabIndex = 26
        Me.Txt_SizesDiscRate6.Text = "0"
        Me.Txt_SizesDiscRate6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate5
        '
        Me.Txt_SizesDiscRate5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate5.Location = New System.Drawing.Point(128, 133)
        Me.Txt_SizesDiscRate5.Name = "Txt_SizesDiscRate5"
        Me.Txt_SizesDiscRate5.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate5.TabIndex = 21
        Me.Txt_SizesDiscRate5.Text = "0"
        Me.Txt_SizesDiscRate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP10
        '
        Me.Txt_SizesMRP10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP10.Location = New System.Drawing.Point(73, 263)
        Me.Txt_SizesMRP10.Name = "Txt_SizesMRP10"
        Me.Txt_SizesMRP10.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP10.TabIndex = 45
        Me.Txt_SizesMRP10.Text = "0"
        Me.Txt_SizesMRP10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Size10
        '
        Me.Lbl_Size10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size10.AutoSize = True
        Me.Lbl_Size10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size10.Location = New System.Drawing.Point(3, 266)
        Me.Lbl_Size10.Name = "Lbl_Size10"
        Me.Lbl_Size10.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_Size10.TabIndex = 13028
        Me.Lbl_Size10.Text = "Size 10"
        '
        'Txt_SizesMRP9
        '
        Me.Txt_SizesMRP9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP9.Location = New System.Drawing.Point(73, 237)
        Me.Txt_SizesMRP9.Name = "Txt_SizesMRP9"
        Me.Txt_SizesMRP9.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP9.TabIndex = 40
        Me.Txt_SizesMRP9.Text = "0"
        Me.Txt_SizesMRP9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP8
        '
        Me.Txt_SizesMRP8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP8.Location = New System.Drawing.Point(73, 211)
        Me.Txt_SizesMRP8.Name = "Txt_SizesMRP8"
        Me.Txt_SizesMRP8.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP8.TabIndex = 35
        Me.Txt_SizesMRP8.Text = "0"
        Me.Txt_SizesMRP8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP7
        '
        Me.Txt_SizesMRP7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP7.Location = New System.Drawing.Point(73, 185)
        Me.Txt_SizesMRP7.Name = "Txt_SizesMRP7"
        Me.Txt_SizesMRP7.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP7.TabIndex = 30
        Me.Txt_SizesMRP7.Text = "0"
        Me.Txt_SizesMRP7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP6
        '
        Me.Txt_SizesMRP6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP6.Location = New System.Drawing.Point(73, 159)
        Me.Txt_SizesMRP6.Name = "Txt_SizesMRP6"
        Me.Txt_SizesMRP6.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP6.TabIndex = 25
        Me.Txt_SizesMRP6.Text = "0"
        Me.Txt_SizesMRP6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP5
        '
        Me.Txt_SizesMRP5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP5.Location = New System.Drawing.Point(73, 133)
        Me.Txt_SizesMRP5.Name = "Txt_SizesMRP5"
        Me.Txt_SizesMRP5.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP5.TabIndex = 20
        Me.Txt_SizesMRP5.Text = "0"
        Me.Txt_SizesMRP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Size9
        '
        Me.Lbl_Size9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size9.AutoSize = True
        Me.Lbl_Size9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size9.Location = New System.Drawing.Point(3, 240)
        Me.Lbl_Size9.Name = "Lbl_Size9"
        Me.Lbl_Size9.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size9.TabIndex = 13027
        Me.Lbl_Size9.Text = "Size 9"
        '
        'Lbl_Size8
        '
        Me.Lbl_Size8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size8.AutoSize = True
        Me.Lbl_Size8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size8.Location = New System.Drawing.Point(3, 214)
        Me.Lbl_Size8.Name = "Lbl_Size8"
        Me.Lbl_Size8.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size8.TabIndex = 13027
        Me.Lbl_Size8.Text = "Size 8"
        '
        'Lbl_Size7
        '
        Me.Lbl_Size7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size7.AutoSize = True
        Me.Lbl_Size7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size7.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_Size7.Name = "Lbl_Size7"
        Me.Lbl_Size7.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size7.TabIndex = 13027
        Me.Lbl_Size7.Text = "Size 7"
        '
        'Lbl_Size6
        '
        Me.Lbl_Size6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size6.AutoSize = True
        Me.Lbl_Size6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size6.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_Size6.Name = "Lbl_Size6"
        Me.Lbl_Size6.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size6.TabIndex = 13027
        Me.Lbl_Size6.Text = "Size 6"
        '
        'Lbl_Size5
        '
        Me.Lbl_Size5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size5.AutoSize = True
        Me.Lbl_Size5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size5.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_Size5.Name = "Lbl_Size5"
        Me.Lbl_Size5.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size5.TabIndex = 13027
        Me.Lbl_Size5.Text = "Size 5"
        '
        'Txt_SizesProfitPercent4
        '
        Me.Txt_SizesProfitPercent4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent4.Location = New System.Drawing.Point(303, 107)
        Me.Txt_SizesProfitPercent4.Name = "Txt_SizesProfitPercent4"
        Me.Txt_SizesProfitPercent4.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesProfitPercent4.TabIndex = 19
        Me.Txt_SizesProfitPercent4.Text = "0"
        Me.Txt_SizesProfitPercent4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent3
        '
        Me.Txt_SizesProfitPercent3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent3.Location = New System.Drawing.Point(303, 81)
        Me.Txt_SizesProfitPercent3.Name = "Txt_SizesProfitPercent3"
        Me.Txt_SizesProfitPercent3.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesProfitPercent3.TabIndex = 14
        Me.Txt_SizesProfitPercent3.Text = "0"
        Me.Txt_SizesProfitPercent3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent2
        '
        Me.Txt_SizesProfitPercent2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent2.Location = New System.Drawing.Point(303, 55)
        Me.Txt_SizesProfitPercent2.Name = "Txt_SizesProfitPercent2"
        Me.Txt_SizesProfitPercent2.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesProfitPercent2.TabIndex = 9
        Me.Txt_SizesProfitPercent2.Text = "0"
        Me.Txt_SizesProfitPercent2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent1
        '
        Me.Txt_SizesProfitPercent1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent1.Location = New System.Drawing.Point(303, 29)
        Me.Txt_SizesProfitPercent1.Name = "Txt_SizesProfitPercent1"
        Me.Txt_SizesProfitPercent1.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesProfitPercent1.TabIndex = 4
        Me.Txt_SizesProfitPercent1.Text = "0"
        Me.Txt_SizesProfitPercent1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_SizesProfitPercent
        '
        Me.Lbl_SizesProfitPercent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_SizesProfitPercent.AutoSize = True
        Me.Lbl_SizesProfitPercent.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizesProfitPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizesProfitPercent.Location = New System.Drawing.Point(306, 6)
        Me.Lbl_SizesProfitPercent.Name = "Lbl_SizesProfitPercent"
        Me.Lbl_SizesProfitPercent.Size = New System.Drawing.Size(47, 13)
        Me.Lbl_SizesProfitPercent.TabIndex = 8002
        Me.Lbl_SizesProfitPercent.Text = "Profit %"
        Me.Lbl_SizesProfitPercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Size4
        '
        Me.Lbl_Size4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size4.AutoSize = True
        Me.Lbl_Size4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size4.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Size4.Name = "Lbl_Size4"
        Me.Lbl_Size4.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size4.TabIndex = 13026
        Me.Lbl_Size4.Text = "Size 4"
        '
        'Lbl_Size3
        '
        Me.Lbl_Size3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size3.AutoSize = True
        Me.Lbl_Size3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size3.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_Size3.Name = "Lbl_Size3"
        Me.Lbl_Size3.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size3.TabIndex = 13022
        Me.Lbl_Size3.Text = "Size 3"
        '
        'Lbl_Size2
        '
        Me.Lbl_Size2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size2.AutoSize = True
        Me.Lbl_Size2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size2.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_Size2.Name = "Lbl_Size2"
        Me.Lbl_Size2.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size2.TabIndex = 8003
        Me.Lbl_Size2.Text = "Size 2"
        '
        'Lbl_Size1
        '
        Me.Lbl_Size1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Size1.AutoSize = True
        Me.Lbl_Size1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Size1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Size1.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Size1.Name = "Lbl_Size1"
        Me.Lbl_Size1.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Size1.TabIndex = 8001
        Me.Lbl_Size1.Text = "Size 1"
        '
        'Lbl_SizesMRP
        '
        Me.Lbl_SizesMRP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_SizesMRP.AutoSize = True
        Me.Lbl_SizesMRP.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizesMRP.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizesMRP.Location = New System.Drawing.Point(79, 0)
        Me.Lbl_SizesMRP.Name = "Lbl_SizesMRP"
        Me.Lbl_SizesMRP.Size = New System.Drawing.Size(36, 26)
        Me.Lbl_SizesMRP.TabIndex = 8001
        Me.Lbl_SizesMRP.Text = "Retail Price"
        Me.Lbl_SizesMRP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_SizesDiscRate
        '
        Me.Lbl_SizesDiscRate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_SizesDiscRate.AutoSize = True
        Me.Lbl_SizesDiscRate.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizesDiscRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizesDiscRate.Location = New System.Drawing.Point(137, 0)
        Me.Lbl_SizesDiscRate.Name = "Lbl_SizesDiscRate"
        Me.Lbl_SizesDiscRate.Size = New System.Drawing.Size(31, 26)
        Me.Lbl_SizesDiscRate.TabIndex = 8001
        Me.Lbl_SizesDiscRate.Text = "Disc. Price"
        Me.Lbl_SizesDiscRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_SizesMRP3
        '
        Me.Txt_SizesMRP3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP3.Location = New System.Drawing.Point(73, 81)
        Me.Txt_SizesMRP3.Name = "Txt_SizesMRP3"
        Me.Txt_SizesMRP3.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP3.TabIndex = 10
        Me.Txt_SizesMRP3.Text = "0"
        Me.Txt_SizesMRP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP2
        '
        Me.Txt_SizesMRP2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP2.Location = New System.Drawing.Point(73, 55)
        Me.Txt_SizesMRP2.Name = "Txt_SizesMRP2"
        Me.Txt_SizesMRP2.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP2.TabIndex = 5
        Me.Txt_SizesMRP2.Text = "0"
        Me.Txt_SizesMRP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP1
        '
        Me.Txt_SizesMRP1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP1.Location = New System.Drawing.Point(73, 29)
        Me.Txt_SizesMRP1.Name = "Txt_SizesMRP1"
        Me.Txt_SizesMRP1.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP1.TabIndex = 0
        Me.Txt_SizesMRP1.Text = "0"
        Me.Txt_SizesMRP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate1
        '
        Me.Txt_SizesDiscRate1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate1.Location = New System.Drawing.Point(128, 29)
        Me.Txt_SizesDiscRate1.Name = "Txt_SizesDiscRate1"
        Me.Txt_SizesDiscRate1.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesDiscRate1.TabIndex = 1
        Me.Txt_SizesDiscRate1.Text = "0"
        Me.Txt_SizesDiscRate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate2
        '
        Me.Txt_SizesDiscRate2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate2.Location = New System.Drawing.Point(128, 55)
        Me.Txt_SizesDiscRate2.Name = "Txt_SizesDiscRate2"
        Me.Txt_SizesDiscRate2.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesDiscRate2.TabIndex = 6
        Me.Txt_SizesDiscRate2.Text = "0"
        Me.Txt_SizesDiscRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate3
        '
        Me.Txt_SizesDiscRate3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate3.Location = New System.Drawing.Point(128, 81)
        Me.Txt_SizesDiscRate3.Name = "Txt_SizesDiscRate3"
        Me.Txt_SizesDiscRate3.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesDiscRate3.TabIndex = 11
        Me.Txt_SizesDiscRate3.Text = "0"
        Me.Txt_SizesDiscRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate4
        '
        Me.Txt_SizesDiscRate4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate4.Location = New System.Drawing.Point(128, 107)
        Me.Txt_SizesDiscRate4.Name = "Txt_SizesDiscRate4"
        Me.Txt_SizesDiscRate4.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesDiscRate4.TabIndex = 16
        Me.Txt_SizesDiscRate4.Text = "0"
        Me.Txt_SizesDiscRate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_SizesMinRate
        '
        Me.Lbl_SizesMinRate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_SizesMinRate.AutoSize = True
        Me.Lbl_SizesMinRate.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizesMinRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizesMinRate.Location = New System.Drawing.Point(195, 0)
        Me.Lbl_SizesMinRate.Name = "Lbl_SizesMinRate"
        Me.Lbl_SizesMinRate.Size = New System.Drawing.Size(31, 26)
        Me.Lbl_SizesMinRate.TabIndex = 8001
        Me.Lbl_SizesMinRate.Text = "Min. Price"
        Me.Lbl_SizesMinRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_SizesMinRate2
        '
        Me.Txt_SizesMinRate2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate2.Location = New System.Drawing.Point(184, 55)
        Me.Txt_SizesMinRate2.Name = "Txt_SizesMinRate2"
        Me.Txt_SizesMinRate2.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesMinRate2.TabIndex = 7
        Me.Txt_SizesMinRate2.Text = "0"
        Me.Txt_SizesMinRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate3
        '
        Me.Txt_SizesMinRate3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate3.Location = New System.Drawing.Point(184, 81)
        Me.Txt_SizesMinRate3.Name = "Txt_SizesMinRate3"
        Me.Txt_SizesMinRate3.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesMinRate3.TabIndex = 12
        Me.Txt_SizesMinRate3.Text = "0"
        Me.Txt_SizesMinRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate4
        '
        Me.Txt_SizesMinRate4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate4.Location = New System.Drawing.Point(184, 107)
        Me.Txt_SizesMinRate4.Name = "Txt_SizesMinRate4"
        Me.Txt_SizesMinRate4.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesMinRate4.TabIndex = 17
        Me.Txt_SizesMinRate4.Text = "0"
        Me.Txt_SizesMinRate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate1
        '
        Me.Txt_SizesCostRate1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate1.Location = New System.Drawing.Point(244, 29)
        Me.Txt_SizesCostRate1.Name = "Txt_SizesCostRate1"
        Me.Txt_SizesCostRate1.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesCostRate1.TabIndex = 3
        Me.Txt_SizesCostRate1.Text = "0"
        Me.Txt_SizesCostRate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate2
        '
        Me.Txt_SizesCostRate2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate2.Location = New System.Drawing.Point(244, 55)
        Me.Txt_SizesCostRate2.Name = "Txt_SizesCostRate2"
        Me.Txt_SizesCostRate2.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesCostRate2.TabIndex = 8
        Me.Txt_SizesCostRate2.Text = "0"
        Me.Txt_SizesCostRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate3
        '
        Me.Txt_SizesCostRate3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate3.Location = New System.Drawing.Point(244, 81)
        Me.Txt_SizesCostRate3.Name = "Txt_SizesCostRate3"
        Me.Txt_SizesCostRate3.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesCostRate3.TabIndex = 13
        Me.Txt_SizesCostRate3.Text = "0"
        Me.Txt_SizesCostRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate4
        '
        Me.Txt_SizesCostRate4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate4.Location = New System.Drawing.Point(244, 107)
        Me.Txt_SizesCostRate4.Name = "Txt_SizesCostRate4"
        Me.Txt_SizesCostRate4.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesCostRate4.TabIndex = 18
        Me.Txt_SizesCostRate4.Text = "0"
        Me.Txt_SizesCostRate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP4
        '
        Me.Txt_SizesMRP4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP4.Location = New System.Drawing.Point(73, 107)
        Me.Txt_SizesMRP4.Name = "Txt_SizesMRP4"
        Me.Txt_SizesMRP4.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP4.TabIndex = 15
        Me.Txt_SizesMRP4.Text = "0"
        '
    End Sub
End Class
