Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.Lbl_SizeId24.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId24.TabIndex = 8004
        Me.Lbl_SizeId24.Text = "0"
        '
        'Lbl_SizeId23
        '
        Me.Lbl_SizeId23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId23.AutoSize = True
        Me.Lbl_SizeId23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId23.Location = New System.Drawing.Point(3, 604)
        Me.Lbl_SizeId23.Name = "Lbl_SizeId23"
        Me.Lbl_SizeId23.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId23.TabIndex = 8005
        Me.Lbl_SizeId23.Text = "0"
        '
        'Lbl_SizeId22
        '
        Me.Lbl_SizeId22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId22.AutoSize = True
        Me.Lbl_SizeId22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId22.Location = New System.Drawing.Point(3, 578)
        Me.Lbl_SizeId22.Name = "Lbl_SizeId22"
        Me.Lbl_SizeId22.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId22.TabIndex = 8006
        Me.Lbl_SizeId22.Text = "0"
        '
        'Lbl_SizeId21
        '
        Me.Lbl_SizeId21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId21.AutoSize = True
        Me.Lbl_SizeId21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId21.Location = New System.Drawing.Point(3, 552)
        Me.Lbl_SizeId21.Name = "Lbl_SizeId21"
        Me.Lbl_SizeId21.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId21.TabIndex = 8007
        Me.Lbl_SizeId21.Text = "0"
        '
        'Lbl_SizeId20
        '
        Me.Lbl_SizeId20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId20.AutoSize = True
        Me.Lbl_SizeId20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId20.Location = New System.Drawing.Point(3, 526)
        Me.Lbl_SizeId20.Name = "Lbl_SizeId20"
        Me.Lbl_SizeId20.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId20.TabIndex = 8008
        Me.Lbl_SizeId20.Text = "0"
        '
        'Lbl_SizeId19
        '
        Me.Lbl_SizeId19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId19.AutoSize = True
        Me.Lbl_SizeId19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId19.Location = New System.Drawing.Point(3, 500)
        Me.Lbl_SizeId19.Name = "Lbl_SizeId19"
        Me.Lbl_SizeId19.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId19.TabIndex = 8009
        Me.Lbl_SizeId19.Text = "0"
        '
        'Lbl_SizeId18
        '
        Me.Lbl_SizeId18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId18.AutoSize = True
        Me.Lbl_SizeId18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId18.Location = New System.Drawing.Point(3, 474)
        Me.Lbl_SizeId18.Name = "Lbl_SizeId18"
        Me.Lbl_SizeId18.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId18.TabIndex = 8010
        Me.Lbl_SizeId18.Text = "0"
        '
        'Lbl_SizeId17
        '
        Me.Lbl_SizeId17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId17.AutoSize = True
        Me.Lbl_SizeId17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId17.Location = New System.Drawing.Point(3, 448)
        Me.Lbl_SizeId17.Name = "Lbl_SizeId17"
        Me.Lbl_SizeId17.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId17.TabIndex = 8011
        Me.Lbl_SizeId17.Text = "0"
        '
        'Lbl_SizeId16
        '
        Me.Lbl_SizeId16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId16.AutoSize = True
        Me.Lbl_SizeId16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId16.Location = New System.Drawing.Point(3, 422)
        Me.Lbl_SizeId16.Name = "Lbl_SizeId16"
        Me.Lbl_SizeId16.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId16.TabIndex = 8012
        Me.Lbl_SizeId16.Text = "0"
        '
        'Lbl_SizeId15
        '
        Me.Lbl_SizeId15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId15.AutoSize = True
        Me.Lbl_SizeId15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId15.Location = New System.Drawing.Point(3, 396)
        Me.Lbl_SizeId15.Name = "Lbl_SizeId15"
        Me.Lbl_SizeId15.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId15.TabIndex = 8013
        Me.Lbl_SizeId15.Text = "0"
        '
        'Lbl_SizeId14
        '
        Me.Lbl_SizeId14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId14.AutoSize = True
        Me.Lbl_SizeId14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId14.Location = New System.Drawing.Point(3, 370)
        Me.Lbl_SizeId14.Name = "Lbl_SizeId14"
        Me.Lbl_SizeId14.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId14.TabIndex = 8014
        Me.Lbl_SizeId14.Text = "0"
        '
        'Lbl_SizeId13
        '
        Me.Lbl_SizeId13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId13.AutoSize = True
        Me.Lbl_SizeId13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId13.Location = New System.Drawing.Point(3, 344)
        Me.Lbl_SizeId13.Name = "Lbl_SizeId13"
        Me.Lbl_SizeId13.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId13.TabIndex = 8015
        Me.Lbl_SizeId13.Text = "0"
        '
        'Lbl_SizeId12
        '
        Me.Lbl_SizeId12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId12.AutoSize = True
        Me.Lbl_SizeId12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId12.Location = New System.Drawing.Point(3, 318)
        Me.Lbl_SizeId12.Name = "Lbl_SizeId12"
        Me.Lbl_SizeId12.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId12.TabIndex = 8016
        Me.Lbl_SizeId12.Text = "0"
        '
        'Lbl_SizeId11
        '
        Me.Lbl_SizeId11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId11.AutoSize = True
        Me.Lbl_SizeId11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId11.Location = New System.Drawing.Point(3, 292)
        Me.Lbl_SizeId11.Name = "Lbl_SizeId11"
        Me.Lbl_SizeId11.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId11.TabIndex = 8017
        Me.Lbl_SizeId11.Text = "0"
        '
        'Txt_SizesProfitPercent25
        '
        Me.Txt_SizesProfitPercent25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent25.Location = New System.Drawing.Point(303, 653)
        Me.Txt_SizesProfitPercent25.Name = "Txt_SizesProfitPercent25"
        Me.Txt_SizesProfitPercent25.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent25.TabIndex = 47
        Me.Txt_SizesProfitPercent25.Text = "0"
        Me.Txt_SizesProfitPercent25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent24
        '
        Me.Txt_SizesProfitPercent24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent24.Location = New System.Drawing.Point(303, 627)
        Me.Txt_SizesProfitPercent24.Name = "Txt_SizesProfitPercent24"
        Me.Txt_SizesProfitPercent24.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent24.TabIndex = 47
        Me.Txt_SizesProfitPercent24.Text = "0"
        Me.Txt_SizesProfitPercent24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent23
        '
        Me.Txt_SizesProfitPercent23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent23.Location = New System.Drawing.Point(303, 601)
        Me.Txt_SizesProfitPercent23.Name = "Txt_SizesProfitPercent23"
        Me.Txt_SizesProfitPercent23.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent23.TabIndex = 47
        Me.Txt_SizesProfitPercent23.Text = "0"
        Me.Txt_SizesProfitPercent23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent22
        '
        Me.Txt_SizesProfitPercent22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent22.Location = New System.Drawing.Point(303, 575)
        Me.Txt_SizesProfitPercent22.Name = "Txt_SizesProfitPercent22"
        Me.Txt_SizesProfitPercent22.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent22.TabIndex = 47
        Me.Txt_SizesProfitPercent22.Text = "0"
        Me.Txt_SizesProfitPercent22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent21
        '
        Me.Txt_SizesProfitPercent21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent21.Location = New System.Drawing.Point(303, 549)
        Me.Txt_SizesProfitPercent21.Name = "Txt_SizesProfitPercent21"
        Me.Txt_SizesProfitPercent21.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent21.TabIndex = 47
        Me.Txt_SizesProfitPercent21.Text = "0"
        Me.Txt_SizesProfitPercent21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent20
        '
        Me.Txt_SizesProfitPercent20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent20.Location = New System.Drawing.Point(303, 523)
        Me.Txt_SizesProfitPercent20.Name = "Txt_SizesProfitPercent20"
        Me.Txt_SizesProfitPercent20.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent20.TabIndex = 47
        Me.Txt_SizesProfitPercent20.Text = "0"
        Me.Txt_SizesProfitPercent20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent19
        '
        Me.Txt_SizesProfitPercent19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent19.Location = New System.Drawing.Point(303, 497)
        Me.Txt_SizesProfitPercent19.Name = "Txt_SizesProfitPercent19"
        Me.Txt_SizesProfitPercent19.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent19.TabIndex = 47
        Me.Txt_SizesProfitPercent19.Text = "0"
        Me.Txt_SizesProfitPercent19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent18
        '
        Me.Txt_SizesProfitPercent18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent18.Location = New System.Drawing.Point(303, 471)
        Me.Txt_SizesProfitPercent18.Name = "Txt_SizesProfitPercent18"
        Me.Txt_SizesProfitPercent18.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent18.TabIndex = 47
        Me.Txt_SizesProfitPercent18.Text = "0"
        Me.Txt_SizesProfitPercent18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent17
        '
        Me.Txt_SizesProfitPercent17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent17.Location = New System.Drawing.Point(303, 445)
        Me.Txt_SizesProfitPercent17.Name = "Txt_SizesProfitPercent17"
        Me.Txt_SizesProfitPercent17.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent17.TabIndex = 47
        Me.Txt_SizesProfitPercent17.Text = "0"
        Me.Txt_SizesProfitPercent17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent16
        '
        Me.Txt_SizesProfitPercent16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent16.Location = New System.Drawing.Point(303, 419)
        Me.Txt_SizesProfitPercent16.Name = "Txt_SizesProfitPercent16"
        Me.Txt_SizesProfitPercent16.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent16.TabIndex = 47
        Me.Txt_SizesProfitPercent16.Text = "0"
        Me.Txt_SizesProfitPercent16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent15
        '
        Me.Txt_SizesProfitPercent15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent15.Location = New System.Drawing.Point(303, 393)
        Me.Txt_SizesProfitPercent15.Name = "Txt_SizesProfitPercent15"
        Me.Txt_SizesProfitPercent15.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent15.TabIndex = 47
        Me.Txt_SizesProfitPercent15.Text = "0"
        Me.Txt_SizesProfitPercent15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent14
        '
        Me.Txt_SizesProfitPercent14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent14.Location = New System.Drawing.Point(303, 367)
        Me.Txt_SizesProfitPercent14.Name = "Txt_SizesProfitPercent14"
        Me.Txt_SizesProfitPercent14.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent14.TabIndex = 47
        Me.Txt_SizesProfitPercent14.Text = "0"
        Me.Txt_SizesProfitPercent14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent13
        '
        Me.Txt_SizesProfitPercent13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent13.Location = New System.Drawing.Point(303, 341)
        Me.Txt_SizesProfitPercent13.Name = "Txt_SizesProfitPercent13"
        Me.Txt_SizesProfitPercent13.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent13.TabIndex = 47
        Me.Txt_SizesProfitPercent13.Text = "0"
        Me.Txt_SizesProfitPercent13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent12
        '
        Me.Txt_SizesProfitPercent12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent12.Location = New System.Drawing.Point(303, 315)
        Me.Txt_SizesProfitPercent12.Name = "Txt_SizesProfitPercent12"
        Me.Txt_SizesProfitPercent12.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent12.TabIndex = 47
        Me.Txt_SizesProfitPercent12.Text = "0"
        Me.Txt_SizesProfitPercent12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesProfitPercent11
        '
        Me.Txt_SizesProfitPercent11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesProfitPercent11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesProfitPercent11.Location = New System.Drawing.Point(303, 289)
        Me.Txt_SizesProfitPercent11.Name = "Txt_SizesProfitPercent11"
        Me.Txt_SizesProfitPercent11.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesProfitPercent11.TabIndex = 47
        Me.Txt_SizesProfitPercent11.Text = "0"
        Me.Txt_SizesProfitPercent11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate25
        '
        Me.Txt_SizesCostRate25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate25.Location = New System.Drawing.Point(244, 653)
        Me.Txt_SizesCostRate25.Name = "Txt_SizesCostRate25"
        Me.Txt_SizesCostRate25.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate25.TabIndex = 47
        Me.Txt_SizesCostRate25.Text = "0"
        Me.Txt_SizesCostRate25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate24
        '
        Me.Txt_SizesCostRate24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate24.Location = New System.Drawing.Point(244, 627)
        Me.Txt_SizesCostRate24.Name = "Txt_SizesCostRate24"
        Me.Txt_SizesCostRate24.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate24.TabIndex = 47
        Me.Txt_SizesCostRate24.Text = "0"
        Me.Txt_SizesCostRate24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate22
        '
        Me.Txt_SizesCostRate22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate22.Location = New System.Drawing.Point(244, 575)
        Me.Txt_SizesCostRate22.Name = "Txt_SizesCostRate22"
        Me.Txt_SizesCostRate22.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate22.TabIndex = 47
        Me.Txt_SizesCostRate22.Text = "0"
        Me.Txt_SizesCostRate22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate21
        '
        Me.Txt_SizesCostRate21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate21.Location = New System.Drawing.Point(244, 549)
        Me.Txt_SizesCostRate21.Name = "Txt_SizesCostRate21"
        Me.Txt_SizesCostRate21.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate21.TabIndex = 47
        Me.Txt_SizesCostRate21.Text = "0"
        Me.Txt_SizesCostRate21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate20
        '
        Me.Txt_SizesCostRate20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate20.Location = New System.Drawing.Point(244, 523)
        Me.Txt_SizesCostRate20.Name = "Txt_SizesCostRate20"
        Me.Txt_SizesCostRate20.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate20.TabIndex = 47
        Me.Txt_SizesCostRate20.Text = "0"
        Me.Txt_SizesCostRate20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate19
        '
        Me.Txt_SizesCostRate19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate19.Location = New System.Drawing.Point(244, 497)
        Me.Txt_SizesCostRate19.Name = "Txt_SizesCostRate19"
        Me.Txt_SizesCostRate19.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate19.TabIndex = 47
        Me.Txt_SizesCostRate19.Text = "0"
        Me.Txt_SizesCostRate19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate18
        '
        Me.Txt_SizesCostRate18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate18.Location = New System.Drawing.Point(244, 471)
        Me.Txt_SizesCostRate18.Name = "Txt_SizesCostRate18"
        Me.Txt_SizesCostRate18.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate18.TabIndex = 47
        Me.Txt_SizesCostRate18.Text = "0"
        Me.Txt_SizesCostRate18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate17
        '
        Me.Txt_SizesCostRate17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate17.Location = New System.Drawing.Point(244, 445)
        Me.Txt_SizesCostRate17.Name = "Txt_SizesCostRate17"
        Me.Txt_SizesCostRate17.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate17.TabIndex = 47
        Me.Txt_SizesCostRate17.Text = "0"
        Me.Txt_SizesCostRate17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate16
        '
        Me.Txt_SizesCostRate16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate16.Location = New System.Drawing.Point(244, 419)
        Me.Txt_SizesCostRate16.Name = "Txt_SizesCostRate16"
        Me.Txt_SizesCostRate16.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate16.TabIndex = 47
        Me.Txt_SizesCostRate16.Text = "0"
        Me.Txt_SizesCostRate16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate15
        '
        Me.Txt_SizesCostRate15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate15.Location = New System.Drawing.Point(244, 393)
        Me.Txt_SizesCostRate15.Name = "Txt_SizesCostRate15"
        Me.Txt_SizesCostRate15.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate15.TabIndex = 47
        Me.Txt_SizesCostRate15.Text = "0"
        Me.Txt_SizesCostRate15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate14
        '
        Me.Txt_SizesCostRate14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate14.Location = New System.Drawing.Point(244, 367)
        Me.Txt_SizesCostRate14.Name = "Txt_SizesCostRate14"
        Me.Txt_SizesCostRate14.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate14.TabIndex = 47
        Me.Txt_SizesCostRate14.Text = "0"
        Me.Txt_SizesCostRate14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate13
        '
        Me.Txt_SizesCostRate13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate13.Location = New System.Drawing.Point(244, 341)
        Me.Txt_SizesCostRate13.Name = "Txt_SizesCostRate13"
        Me.Txt_SizesCostRate13.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate13.TabIndex = 47
        Me.Txt_SizesCostRate13.Text = "0"
        Me.Txt_SizesCostRate13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate12
        '
        Me.Txt_SizesCostRate12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate12.Location = New System.Drawing.Point(244, 315)
        Me.Txt_SizesCostRate12.Name = "Txt_SizesCostRate12"
        Me.Txt_SizesCostRate12.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate12.TabIndex = 47
        Me.Txt_SizesCostRate12.Text = "0"
        Me.Txt_SizesCostRate12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesCostRate11
        '
        Me.Txt_SizesCostRate11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate11.Location = New System.Drawing.Point(244, 289)
        Me.Txt_SizesCostRate11.Name = "Txt_SizesCostRate11"
        Me.Txt_SizesCostRate11.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate11.TabIndex = 47
        Me.Txt_SizesCostRate11.Text = "0"
        Me.Txt_SizesCostRate11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate25
        '
        Me.Txt_SizesMinRate25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate25.Location = New System.Drawing.Point(184, 653)
        Me.Txt_SizesMinRate25.Name = "Txt_SizesMinRate25"
        Me.Txt_SizesMinRate25.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate25.TabIndex = 47
        Me.Txt_SizesMinRate25.Text = "0"
        Me.Txt_SizesMinRate25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate24
        '
        Me.Txt_SizesMinRate24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate24.Location = New System.Drawing.Point(184, 627)
        Me.Txt_SizesMinRate24.Name = "Txt_SizesMinRate24"
        Me.Txt_SizesMinRate24.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate24.TabIndex = 47
        Me.Txt_SizesMinRate24.Text = "0"
        Me.Txt_SizesMinRate24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate23
        '
        Me.Txt_SizesMinRate23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate23.Location = New System.Drawing.Point(184, 601)
        Me.Txt_SizesMinRate23.Name = "Txt_SizesMinRate23"
        Me.Txt_SizesMinRate23.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate23.TabIndex = 47
        Me.Txt_SizesMinRate23.Text = "0"
        Me.Txt_SizesMinRate23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate22
        '
        Me.Txt_SizesMinRate22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate22.Location = New System.Drawing.Point(184, 575)
        Me.Txt_SizesMinRate22.Name = "Txt_SizesMinRate22"
        Me.Txt_SizesMinRate22.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate22.TabIndex = 47
        Me.Txt_SizesMinRate22.Text = "0"
        Me.Txt_SizesMinRate22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate21
        '
        Me.Txt_SizesMinRate21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate21.Location = New System.Drawing.Point(184, 549)
        Me.Txt_SizesMinRate21.Name = "Txt_SizesMinRate21"
        Me.Txt_SizesMinRate21.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate21.TabIndex = 47
        Me.Txt_SizesMinRate21.Text = "0"
        Me.Txt_SizesMinRate21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate20
        '
        Me.Txt_SizesMinRate20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate20.Location = New System.Drawing.Point(184, 523)
        Me.Txt_SizesMinRate20.Name = "Txt_SizesMinRate20"
        Me.Txt_SizesMinRate20.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate20.TabIndex = 47
        Me.Txt_SizesMinRate20.Text = "0"
        Me.Txt_SizesMinRate20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate19
        '
        Me.Txt_SizesMinRate19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate19.Location = New System.Drawing.Point(184, 497)
        Me.Txt_SizesMinRate19.Name = "Txt_SizesMinRate19"
        Me.Txt_SizesMinRate19.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate19.TabIndex = 47
        Me.Txt_SizesMinRate19.Text = "0"
        Me.Txt_SizesMinRate19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate18
        '
        Me.Txt_SizesMinRate18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate18.Location = New System.Drawing.Point(184, 471)
        Me.Txt_SizesMinRate18.Name = "Txt_SizesMinRate18"
        Me.Txt_SizesMinRate18.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate18.TabIndex = 47
        Me.Txt_SizesMinRate18.Text = "0"
        Me.Txt_SizesMinRate18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate17
        '
        Me.Txt_SizesMinRate17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate17.Location = New System.Drawing.Point(184, 445)
        Me.Txt_SizesMinRate17.Name = "Txt_SizesMinRate17"
        Me.Txt_SizesMinRate17.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate17.TabIndex = 47
        Me.Txt_SizesMinRate17.Text = "0"
        Me.Txt_SizesMinRate17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate16
        '
        Me.Txt_SizesMinRate16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate16.Location = New System.Drawing.Point(184, 419)
        Me.Txt_SizesMinRate16.Name = "Txt_SizesMinRate16"
        Me.Txt_SizesMinRate16.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate16.TabIndex = 47
        Me.Txt_SizesMinRate16.Text = "0"
        Me.Txt_SizesMinRate16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate15
        '
        Me.Txt_SizesMinRate15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate15.Location = New System.Drawing.Point(184, 393)
        Me.Txt_SizesMinRate15.Name = "Txt_SizesMinRate15"
        Me.Txt_SizesMinRate15.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate15.TabIndex = 47
        Me.Txt_SizesMinRate15.Text = "0"
        Me.Txt_SizesMinRate15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate14
        '
        Me.Txt_SizesMinRate14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate14.Location = New System.Drawing.Point(184, 367)
        Me.Txt_SizesMinRate14.Name = "Txt_SizesMinRate14"
        Me.Txt_SizesMinRate14.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate14.TabIndex = 47
        Me.Txt_SizesMinRate14.Text = "0"
        Me.Txt_SizesMinRate14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate13
        '
        Me.Txt_SizesMinRate13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate13.Location = New System.Drawing.Point(184, 341)
        Me.Txt_SizesMinRate13.Name = "Txt_SizesMinRate13"
        Me.Txt_SizesMinRate13.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate13.TabIndex = 47
        Me.Txt_SizesMinRate13.Text = "0"
        Me.Txt_SizesMinRate13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate12
        '
        Me.Txt_SizesMinRate12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate12.Location = New System.Drawing.Point(184, 315)
        Me.Txt_SizesMinRate12.Name = "Txt_SizesMinRate12"
        Me.Txt_SizesMinRate12.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate12.TabIndex = 47
        Me.Txt_SizesMinRate12.Text = "0"
        Me.Txt_SizesMinRate12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate11
        '
        Me.Txt_SizesMinRate11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate11.Location = New System.Drawing.Point(184, 289)
        Me.Txt_SizesMinRate11.Name = "Txt_SizesMinRate11"
        Me.Txt_SizesMinRate11.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMinRate11.TabIndex = 47
        Me.Txt_SizesMinRate11.Text = "0"
        Me.Txt_SizesMinRate11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate25
        '
        Me.Txt_SizesDiscRate25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate25.Location = New System.Drawing.Point(128, 653)
        Me.Txt_SizesDiscRate25.Name = "Txt_SizesDiscRate25"
        Me.Txt_SizesDiscRate25.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate25.TabIndex = 47
        Me.Txt_SizesDiscRate25.Text = "0"
        Me.Txt_SizesDiscRate25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate24
        '
        Me.Txt_SizesDiscRate24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate24.Location = New System.Drawing.Point(128, 627)
        Me.Txt_SizesDiscRate24.Name = "Txt_SizesDiscRate24"
        Me.Txt_SizesDiscRate24.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate24.TabIndex = 47
        Me.Txt_SizesDiscRate24.Text = "0"
        Me.Txt_SizesDiscRate24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate23
        '
        Me.Txt_SizesDiscRate23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate23.Location = New System.Drawing.Point(128, 601)
        Me.Txt_SizesDiscRate23.Name = "Txt_SizesDiscRate23"
        Me.Txt_SizesDiscRate23.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate23.TabIndex = 47
        Me.Txt_SizesDiscRate23.Text = "0"
        Me.Txt_SizesDiscRate23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate22
        '
        Me.Txt_SizesDiscRate22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate22.Location = New System.Drawing.Point(128, 575)
        Me.Txt_SizesDiscRate22.Name = "Txt_SizesDiscRate22"
        Me.Txt_SizesDiscRate22.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate22.TabIndex = 47
        Me.Txt_SizesDiscRate22.Text = "0"
        Me.Txt_SizesDiscRate22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate21
        '
        Me.Txt_SizesDiscRate21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate21.Location = New System.Drawing.Point(128, 549)
        Me.Txt_SizesDiscRate21.Name = "Txt_SizesDiscRate21"
        Me.Txt_SizesDiscRate21.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate21.TabIndex = 47
        Me.Txt_SizesDiscRate21.Text = "0"
        Me.Txt_SizesDiscRate21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate20
        '
        Me.Txt_SizesDiscRate20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate20.Location = New System.Drawing.Point(128, 523)
        Me.Txt_SizesDiscRate20.Name = "Txt_SizesDiscRate20"
        Me.Txt_SizesDiscRate20.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate20.TabIndex = 47
        Me.Txt_SizesDiscRate20.Text = "0"
        Me.Txt_SizesDiscRate20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate19
        '
        Me.Txt_SizesDiscRate19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate19.Location = New System.Drawing.Point(128, 497)
        Me.Txt_SizesDiscRate19.Name = "Txt_SizesDiscRate19"
        Me.Txt_SizesDiscRate19.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate19.TabIndex = 47
        Me.Txt_SizesDiscRate19.Text = "0"
        Me.Txt_SizesDiscRate19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate18
        '
        Me.Txt_SizesDiscRate18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate18.Location = New System.Drawing.Point(128, 471)
        Me.Txt_SizesDiscRate18.Name = "Txt_SizesDiscRate18"
        Me.Txt_SizesDiscRate18.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate18.TabIndex = 47
        Me.Txt_SizesDiscRate18.Text = "0"
        Me.Txt_SizesDiscRate18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate17
        '
        Me.Txt_SizesDiscRate17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate17.Location = New System.Drawing.Point(128, 445)
        Me.Txt_SizesDiscRate17.Name = "Txt_SizesDiscRate17"
        Me.Txt_SizesDiscRate17.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate17.TabIndex = 47
        Me.Txt_SizesDiscRate17.Text = "0"
        Me.Txt_SizesDiscRate17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate16
        '
        Me.Txt_SizesDiscRate16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate16.Location = New System.Drawing.Point(128, 419)
        Me.Txt_SizesDiscRate16.Name = "Txt_SizesDiscRate16"
        Me.Txt_SizesDiscRate16.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate16.TabIndex = 47
        Me.Txt_SizesDiscRate16.Text = "0"
        Me.Txt_SizesDiscRate16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate15
        '
        Me.Txt_SizesDiscRate15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate15.Location = New System.Drawing.Point(128, 393)
        Me.Txt_SizesDiscRate15.Name = "Txt_SizesDiscRate15"
        Me.Txt_SizesDiscRate15.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate15.TabIndex = 47
        Me.Txt_SizesDiscRate15.Text = "0"
        Me.Txt_SizesDiscRate15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate14
        '
        Me.Txt_SizesDiscRate14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate14.Location = New System.Drawing.Point(128, 367)
        Me.Txt_SizesDiscRate14.Name = "Txt_SizesDiscRate14"
        Me.Txt_SizesDiscRate14.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate14.TabIndex = 47
        Me.Txt_SizesDiscRate14.Text = "0"
        Me.Txt_SizesDiscRate14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate13
        '
        Me.Txt_SizesDiscRate13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate13.Location = New System.Drawing.Point(128, 341)
        Me.Txt_SizesDiscRate13.Name = "Txt_SizesDiscRate13"
        Me.Txt_SizesDiscRate13.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate13.TabIndex = 47
        Me.Txt_SizesDiscRate13.Text = "0"
        Me.Txt_SizesDiscRate13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate12
        '
        Me.Txt_SizesDiscRate12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate12.Location = New System.Drawing.Point(128, 315)
        Me.Txt_SizesDiscRate12.Name = "Txt_SizesDiscRate12"
        Me.Txt_SizesDiscRate12.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate12.TabIndex = 13065
        Me.Txt_SizesDiscRate12.Text = "0"
        Me.Txt_SizesDiscRate12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesDiscRate11
        '
        Me.Txt_SizesDiscRate11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesDiscRate11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesDiscRate11.Location = New System.Drawing.Point(128, 289)
        Me.Txt_SizesDiscRate11.Name = "Txt_SizesDiscRate11"
        Me.Txt_SizesDiscRate11.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesDiscRate11.TabIndex = 13065
        Me.Txt_SizesDiscRate11.Text = "0"
        Me.Txt_SizesDiscRate11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP25
        '
        Me.Txt_SizesMRP25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP25.Location = New System.Drawing.Point(73, 653)
        Me.Txt_SizesMRP25.Name = "Txt_SizesMRP25"
        Me.Txt_SizesMRP25.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP25.TabIndex = 13066
        Me.Txt_SizesMRP25.Text = "0"
        Me.Txt_SizesMRP25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP24
        '
        Me.Txt_SizesMRP24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP24.Location = New System.Drawing.Point(73, 627)
        Me.Txt_SizesMRP24.Name = "Txt_SizesMRP24"
        Me.Txt_SizesMRP24.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP24.TabIndex = 13066
        Me.Txt_SizesMRP24.Text = "0"
        Me.Txt_SizesMRP24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP22
        '
        Me.Txt_SizesMRP22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP22.Location = New System.Drawing.Point(73, 575)
        Me.Txt_SizesMRP22.Name = "Txt_SizesMRP22"
        Me.Txt_SizesMRP22.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP22.TabIndex = 13066
        Me.Txt_SizesMRP22.Text = "0"
        Me.Txt_SizesMRP22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP23
        '
        Me.Txt_SizesMRP23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP23.Location = New System.Drawing.Point(73, 601)
        Me.Txt_SizesMRP23.Name = "Txt_SizesMRP23"
        Me.Txt_SizesMRP23.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP23.TabIndex = 13066
        Me.Txt_SizesMRP23.Text = "0"
        Me.Txt_SizesMRP23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP21
        '
        Me.Txt_SizesMRP21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP21.Location = New System.Drawing.Point(73, 549)
        Me.Txt_SizesMRP21.Name = "Txt_SizesMRP21"
        Me.Txt_SizesMRP21.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP21.TabIndex = 13066
        Me.Txt_SizesMRP21.Text = "0"
        Me.Txt_SizesMRP21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP20
        '
        Me.Txt_SizesMRP20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP20.Location = New System.Drawing.Point(73, 523)
        Me.Txt_SizesMRP20.Name = "Txt_SizesMRP20"
        Me.Txt_SizesMRP20.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP20.TabIndex = 13066
        Me.Txt_SizesMRP20.Text = "0"
        Me.Txt_SizesMRP20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP19
        '
        Me.Txt_SizesMRP19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP19.Location = New System.Drawing.Point(73, 497)
        Me.Txt_SizesMRP19.Name = "Txt_SizesMRP19"
        Me.Txt_SizesMRP19.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP19.TabIndex = 13066
        Me.Txt_SizesMRP19.Text = "0"
        Me.Txt_SizesMRP19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP18
        '
        Me.Txt_SizesMRP18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP18.Location = New System.Drawing.Point(73, 471)
        Me.Txt_SizesMRP18.Name = "Txt_SizesMRP18"
        Me.Txt_SizesMRP18.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP18.TabIndex = 13066
        Me.Txt_SizesMRP18.Text = "0"
        Me.Txt_SizesMRP18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP17
        '
        Me.Txt_SizesMRP17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP17.Location = New System.Drawing.Point(73, 445)
        Me.Txt_SizesMRP17.Name = "Txt_SizesMRP17"
        Me.Txt_SizesMRP17.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP17.TabIndex = 13066
        Me.Txt_SizesMRP17.Text = "0"
        Me.Txt_SizesMRP17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP16
        '
        Me.Txt_SizesMRP16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP16.Location = New System.Drawing.Point(73, 419)
        Me.Txt_SizesMRP16.Name = "Txt_SizesMRP16"
        Me.Txt_SizesMRP16.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP16.TabIndex = 13066
        Me.Txt_SizesMRP16.Text = "0"
        Me.Txt_SizesMRP16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP15
        '
        Me.Txt_SizesMRP15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP15.Location = New System.Drawing.Point(73, 393)
        Me.Txt_SizesMRP15.Name = "Txt_SizesMRP15"
        Me.Txt_SizesMRP15.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP15.TabIndex = 13065
        Me.Txt_SizesMRP15.Text = "0"
        Me.Txt_SizesMRP15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP14
        '
        Me.Txt_SizesMRP14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMRP14.Location = New System.Drawing.Point(73, 367)
        Me.Txt_SizesMRP14.Name = "Txt_SizesMRP14"
        Me.Txt_SizesMRP14.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesMRP14.TabIndex = 13065
        Me.Txt_SizesMRP14.Text = "0"
        Me.Txt_SizesMRP14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMRP13
        '
        Me.Txt_SizesMRP13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMRP13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
    End Sub
End Class
