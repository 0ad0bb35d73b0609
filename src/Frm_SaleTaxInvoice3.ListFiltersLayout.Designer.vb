Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.Lbl_TouchTotalAfterDisc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TouchTotalAfterDisc.TabIndex = 199
        Me.Lbl_TouchTotalAfterDisc.Text = "TOTAL"
        '
        'Txt_TouchTotalAfterDisc
        '
        Me.Txt_TouchTotalAfterDisc.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_TouchTotalAfterDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchTotalAfterDisc.ForeColor = System.Drawing.Color.White
        Me.Txt_TouchTotalAfterDisc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TouchTotalAfterDisc.Name = "Txt_TouchTotalAfterDisc"
        Me.Txt_TouchTotalAfterDisc.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchTotalAfterDisc.TabIndex = 200
        Me.Txt_TouchTotalAfterDisc.Text = "0.00"
        Me.Txt_TouchTotalAfterDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.AutoSize = True
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.Lbl_TouchTotalB4Disc, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_TouchTotalB4Disc, 1, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(216, 429)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(300, 25)
        Me.TableLayoutPanel14.TabIndex = 12
        '
        'Lbl_TouchTotalB4Disc
        '
        Me.Lbl_TouchTotalB4Disc.AutoSize = True
        Me.Lbl_TouchTotalB4Disc.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_TouchTotalB4Disc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchTotalB4Disc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchTotalB4Disc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TouchTotalB4Disc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchTotalB4Disc.Name = "Lbl_TouchTotalB4Disc"
        Me.Lbl_TouchTotalB4Disc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TouchTotalB4Disc.TabIndex = 189
        Me.Lbl_TouchTotalB4Disc.Text = "Sub. Total "
        '
        'Txt_TouchTotalB4Disc
        '
        Me.Txt_TouchTotalB4Disc.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_TouchTotalB4Disc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchTotalB4Disc.ForeColor = System.Drawing.Color.White
        Me.Txt_TouchTotalB4Disc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TouchTotalB4Disc.Name = "Txt_TouchTotalB4Disc"
        Me.Txt_TouchTotalB4Disc.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchTotalB4Disc.TabIndex = 190
        Me.Txt_TouchTotalB4Disc.Text = "0.00"
        Me.Txt_TouchTotalB4Disc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_DatedSaletax_Touch
        '
        Me.Tlp_DatedSaletax_Touch.AutoSize = True
        Me.Tlp_DatedSaletax_Touch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DatedSaletax_Touch.ColumnCount = 2
        Me.Tlp_DatedSaletax_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_DatedSaletax_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.Tlp_DatedSaletax_Touch.Controls.Add(Me.Dt_SaleTax_Touch, 1, 0)
        Me.Tlp_DatedSaletax_Touch.Controls.Add(Me.Lbl_DtSaleTax_Touch, 0, 0)
        Me.Tlp_DatedSaletax_Touch.Location = New System.Drawing.Point(173, 3)
        Me.Tlp_DatedSaletax_Touch.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DatedSaletax_Touch.Name = "Tlp_DatedSaletax_Touch"
        Me.Tlp_DatedSaletax_Touch.RowCount = 1
        Me.Tlp_DatedSaletax_Touch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DatedSaletax_Touch.Size = New System.Drawing.Size(255, 26)
        Me.Tlp_DatedSaletax_Touch.TabIndex = 0
        '
        'Dt_SaleTax_Touch
        '
        Me.Dt_SaleTax_Touch.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_SaleTax_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_SaleTax_Touch.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_SaleTax_Touch.Location = New System.Drawing.Point(73, 3)
        Me.Dt_SaleTax_Touch.Name = "Dt_SaleTax_Touch"
        Me.Dt_SaleTax_Touch.Size = New System.Drawing.Size(177, 22)
        Me.Dt_SaleTax_Touch.TabIndex = 0
        '
        'Lbl_DtSaleTax_Touch
        '
        Me.Lbl_DtSaleTax_Touch.AutoSize = True
        Me.Lbl_DtSaleTax_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DtSaleTax_Touch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DtSaleTax_Touch.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DtSaleTax_Touch.Name = "Lbl_DtSaleTax_Touch"
        Me.Lbl_DtSaleTax_Touch.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_DtSaleTax_Touch.TabIndex = 164
        Me.Lbl_DtSaleTax_Touch.Text = "Date"
        '
        'Tlp_DisplayId_Touch
        '
        Me.Tlp_DisplayId_Touch.AutoSize = True
        Me.Tlp_DisplayId_Touch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DisplayId_Touch.ColumnCount = 2
        Me.Tlp_DisplayId_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_DisplayId_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_DisplayId_Touch.Controls.Add(Me.Txt_DisplayId_Touch, 1, 0)
        Me.Tlp_DisplayId_Touch.Controls.Add(Me.Lbl_DisplayId_Touch, 0, 0)
        Me.Tlp_DisplayId_Touch.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_DisplayId_Touch.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DisplayId_Touch.Name = "Tlp_DisplayId_Touch"
        Me.Tlp_DisplayId_Touch.RowCount = 1
        Me.Tlp_DisplayId_Touch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DisplayId_Touch.Size = New System.Drawing.Size(170, 26)
        Me.Tlp_DisplayId_Touch.TabIndex = 0
        '
        'Txt_DisplayId_Touch
        '
        Me.Txt_DisplayId_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId_Touch.Location = New System.Drawing.Point(73, 3)
        Me.Txt_DisplayId_Touch.MaxLength = 249
        Me.Txt_DisplayId_Touch.Name = "Txt_DisplayId_Touch"
        Me.Txt_DisplayId_Touch.Size = New System.Drawing.Size(94, 22)
        Me.Txt_DisplayId_Touch.TabIndex = 0
        '
        'Lbl_DisplayId_Touch
        '
        Me.Lbl_DisplayId_Touch.AutoSize = True
        Me.Lbl_DisplayId_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId_Touch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId_Touch.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId_Touch.Name = "Lbl_DisplayId_Touch"
        Me.Lbl_DisplayId_Touch.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_DisplayId_Touch.TabIndex = 153
        Me.Lbl_DisplayId_Touch.Text = "Trans #"
        '
        'Grd_SaleTax_Touch
        '
        Me.Grd_SaleTax_Touch.AllowUserToAddRows = False
        Me.Grd_SaleTax_Touch.AllowUserToDeleteRows = False
        Me.Grd_SaleTax_Touch.AllowUserToResizeColumns = False
        Me.Grd_SaleTax_Touch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_SaleTax_Touch.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_SaleTax_Touch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax_Touch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_SaleTax_Touch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_SaleTax_Touch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_SaleTax_Touch.GridColor = System.Drawing.Color.White
        Me.Grd_SaleTax_Touch.Location = New System.Drawing.Point(3, 255)
        Me.Grd_SaleTax_Touch.MultiSelect = False
        Me.Grd_SaleTax_Touch.Name = "Grd_SaleTax_Touch"
        Me.Grd_SaleTax_Touch.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax_Touch.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_SaleTax_Touch.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_SaleTax_Touch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_SaleTax_Touch.ShowCellErrors = False
        Me.Grd_SaleTax_Touch.ShowEditingIcon = False
        Me.Grd_SaleTax_Touch.ShowRowErrors = False
        Me.Grd_SaleTax_Touch.Size = New System.Drawing.Size(516, 167)
        Me.Grd_SaleTax_Touch.TabIndex = 4
        Me.Grd_SaleTax_Touch.TabStop = False
        '
        'Pic_TouchItems
        '
        Me.Pic_TouchItems.BackColor = System.Drawing.Color.Teal
        Me.Pic_TouchItems.Location = New System.Drawing.Point(3, 169)
        Me.Pic_TouchItems.Name = "Pic_TouchItems"
        Me.Pic_TouchItems.Size = New System.Drawing.Size(517, 138)
        Me.Pic_TouchItems.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_TouchItems.TabIndex = 6
        Me.Pic_TouchItems.TabStop = False
        '
        'Tab_TouchItems
        '
        Me.Tab_TouchItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_TouchItems.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_TouchItems.ItemSize = New System.Drawing.Size(96, 40)
        Me.Tab_TouchItems.Location = New System.Drawing.Point(3, 59)
        Me.Tab_TouchItems.Name = "Tab_TouchItems"
        Me.Tab_TouchItems.SelectedIndex = 0
        Me.Tab_TouchItems.Size = New System.Drawing.Size(1280, 498)
        Me.Tab_TouchItems.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_TouchItems.TabIndex = 5
        '
        'Pic_TouchTop
        '
        Me.Pic_TouchTop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pic_TouchTop.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Pic_TouchTop.Location = New System.Drawing.Point(3, 3)
        Me.Pic_TouchTop.Name = "Pic_TouchTop"
        Me.Pic_TouchTop.Size = New System.Drawing.Size(1280, 53)
        Me.Pic_TouchTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_TouchTop.TabIndex = 2
        Me.Pic_TouchTop.TabStop = False
        '
        'Tab_Status
        '
        Me.Tab_Status.BackColor = System.Drawing.Color.White
        Me.Tab_Status.Controls.Add(Me.SplitContainer_Balances)
        Me.Tab_Status.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Status.Name = "Tab_Status"
        Me.Tab_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Status.Size = New System.Drawing.Size(1289, 636)
        Me.Tab_Status.TabIndex = 1
        Me.Tab_Status.Text = "Status"
        Me.Tab_Status.UseVisualStyleBackColor = True
        '
        'SplitContainer_Balances
        '
        Me.SplitContainer_Balances.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_Balances.Location = New System.Drawing.Point(5, 6)
        Me.SplitContainer_Balances.Name = "SplitContainer_Balances"
        '
        'SplitContainer_Balances.Panel1
        '
        Me.SplitContainer_Balances.Panel1.Controls.Add(Me.Label59)
        Me.SplitContainer_Balances.Panel1.Controls.Add(Me.Cmd_ShowCoaBalances)
        Me.SplitContainer_Balances.Panel1.Controls.Add(Me.DataGridView1)
        '
        'SplitContainer_Balances.Panel2
        '
        Me.SplitContainer_Balances.Panel2.Controls.Add(Me.SplitContainer_Ledger)
        Me.SplitContainer_Balances.Size = New System.Drawing.Size(1815, 624)
        Me.SplitContainer_Balances.SplitterDistance = 536
        Me.SplitContainer_Balances.TabIndex = 217
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label59.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Location = New System.Drawing.Point(3, 33)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 20)
        Me.Label59.TabIndex = 198
        Me.Label59.Text = "Balances :"
        '
        'Cmd_ShowCoaBalances
        '
        Me.Cmd_ShowCoaBalances.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowCoaBalances.BackColor = System.Drawing.Color.DeepPink
        Me.Cmd_ShowCoaBalances.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowCoaBalances.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowCoaBalances.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowCoaBalances.Location = New System.Drawing.Point(475, 27)
        Me.Cmd_ShowCoaBalances.Name = "Cmd_ShowCoaBalances"
        Me.Cmd_ShowCoaBalances.Size = New System.Drawing.Size(57, 25)
        Me.Cmd_ShowCoaBalances.TabIndex = 207
        Me.Cmd_ShowCoaBalances.Text = "Sho&w"
        Me.Cmd_ShowCoaBalances.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(2, 62)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(531, 559)
        Me.DataGridView1.TabIndex = 197
        '
        'SplitContainer_Ledger
        '
        Me.SplitContainer_Ledger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_Ledger.Location = New System.Drawing.Point(3, 4)
        Me.SplitContainer_Ledger.Name = "SplitContainer_Ledger"
        '
        'SplitContainer_Ledger.Panel1
        '
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Lbl_PartyLedger)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Cmd_ShowPartyLedger)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Lbl_PartyBalance)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Grd_PartyLedger)
        '
        'SplitContainer_Ledger.Panel2
        '
        Me.SplitContainer_Ledger.Panel2.Controls.Add(Me.Button4)
        Me.SplitContainer_Ledger.Panel2.Controls.Add(Me.Label60)
        Me.SplitContainer_Ledger.Panel2.Controls.Add(Me.Grd_TableStatus)
        Me.SplitContainer_Ledger.Size = New System.Drawing.Size(1269, 617)
        Me.SplitContainer_Ledger.SplitterDistance = 543
        Me.SplitContainer_Ledger.TabIndex = 216
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.SlateGray
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(480, 27)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(57, 25)
        Me.Cmd_PrintPartyLedger.TabIndex = 209
        Me.Cmd_PrintPartyLedger.Text = "&Print"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        '
        'Cmd_ShowPartyLedger
        '
        Me.Cmd_ShowPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyLedger.BackColor = System.Drawing.Color.DeepPink
        Me.Cmd_ShowPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyLedger.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyLedger.Location = New System.Drawing.Point(417, 27)
        Me.Cmd_ShowPartyLedger.Name = "Cmd_ShowPartyLedger"
        Me.Cmd_ShowPartyLedger.Size = New System.Drawing.Size(57, 25)
        Me.Cmd_ShowPartyLedger.TabIndex = 207
        Me.Cmd_ShowPartyLedger.Text = "Sho&w"
        Me.Cmd_ShowPartyLedger.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.DeepPink
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(662, 27)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(57, 25)
        Me.Button4.TabIndex = 214
        Me.Button4.Text = "Sho&w"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label60.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label60.Location = New System.Drawing.Point(7, 33)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(95, 20)
        Me.Label60.TabIndex = 213
        Me.Label60.Text = "Table Status :"
        '
        'Grd_TableStatus
        '
        Me.Grd_TableStatus.AllowUserToAddRows = False
        Me.Grd_TableStatus.AllowUserToDeleteRows = False
        Me.Grd_TableStatus.AllowUserToResizeColumns = False
        Me.Grd_TableStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_TableStatus.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_TableStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_TableStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_TableStatus.GridColor = System.Drawing.Color.White
        Me.Grd_TableStatus.Location = New System.Drawing.Point(3, 58)
        Me.Grd_TableStatus.MultiSelect = False
        Me.Grd_TableStatus.Name = "Grd_TableStatus"
        Me.Grd_TableStatus.ReadOnly = True
        Me.Grd_TableStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_TableStatus.Size = New System.Drawing.Size(716, 556)
        Me.Grd_TableStatus.TabIndex = 210
        '
        'Tab_List
        '
        Me.Tab_List.BackColor = System.Drawing.Color.White
        Me.Tab_List.Controls.Add(Me.Flp_List)
        Me.Tab_List.Controls.Add(Me.Panel_ChangeRep)
        Me.Tab_List.Controls.Add(Me.PBar)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1289, 636)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
        Me.Tab_List.UseVisualStyleBackColor = True
        '
        'Flp_List
        '
        Me.Flp_List.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_List.Controls.Add(Me.Tlp_LetterHeadFind)
        Me.Flp_List.Controls.Add(Me.Tlp_DateFindFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_VoucherIdFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_RefFind)
        Me.Flp_List.Controls.Add(Me.Tlp_VehicleFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RepFind)
        Me.Flp_List.Controls.Add(Me.Tlp_MmFind)
        Me.Flp_List.Controls.Add(Me.Tlp_CustomerFind)
        Me.Flp_List.Controls.Add(Me.Tlp_FindCustCellNumber)
        Me.Flp_List.Controls.Add(Me.Tlp_FindCustName)
        Me.Flp_List.Controls.Add(Me.Tlp_FindCustAddress)
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindFrom)
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindTo)
        Me.Flp_List.Controls.Add(Me.Tlp_Barcode)
        Me.Flp_List.Controls.Add(Me.Tlp_ItemFind)
        Me.Flp_List.Controls.Add(Me.Tlp_LineRemarksFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RateFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RemarksFind)
        Me.Flp_List.Controls.Add(Me.Tlp_SerializedInventory)
        Me.Flp_List.Controls.Add(Me.Tlp_ShowResult)
        Me.Flp_List.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_List.Location = New System.Drawing.Point(8, 6)
        Me.Flp_List.Name = "Flp_List"
        Me.Flp_List.Size = New System.Drawing.Size(1795, 222)
        Me.Flp_List.TabIndex = 0
        '
        'Tlp_LetterHeadFind
        '
        Me.Tlp_LetterHeadFind.AutoSize = True
        Me.Tlp_LetterHeadFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LetterHeadFind.ColumnCount = 2
        Me.Tlp_LetterHeadFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LetterHeadFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LetterHeadFind.Controls.Add(Me.Label13, 0, 0)
        Me.Tlp_LetterHeadFind.Controls.Add(Me.Cmb_LetterHeadFind, 1, 0)
        Me.Tlp_LetterHeadFind.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_LetterHeadFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LetterHeadFind.Name = "Tlp_LetterHeadFind"
        Me.Tlp_LetterHeadFind.RowCount = 1
        Me.Tlp_LetterHeadFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LetterHeadFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LetterHeadFind.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(3, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 17)
        Me.Label13.TabIndex = 189
        Me.Label13.Text = "Head"
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(138, 25)
        Me.Cmb_LetterHeadFind.TabIndex = 0
        '
        'Tlp_DateFindFromTo
        '
        Me.Tlp_DateFindFromTo.AutoSize = True
        Me.Tlp_DateFindFromTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DateFindFromTo.ColumnCount = 4
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Dt_From, 1, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Label20, 0, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Label19, 2, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Dt_To, 3, 0)
        Me.Tlp_DateFindFromTo.Location = New System.Drawing.Point(0, 30)
        Me.Tlp_DateFindFromTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DateFindFromTo.Name = "Tlp_DateFindFromTo"
        Me.Tlp_DateFindFromTo.RowCount = 1
        Me.Tlp_DateFindFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_DateFindFromTo.Size = New System.Drawing.Size(380, 30)
        Me.Tlp_DateFindFromTo.TabIndex = 1
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(53, 3)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(121, 25)
        Me.Dt_From.TabIndex = 5
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 30)
        Me.Label20.TabIndex = 185
        Me.Label20.Text = "From Date"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(193, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 17)
        Me.Label19.TabIndex = 186
        Me.Label19.Text = "To"
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(243, 3)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 25)
        Me.Dt_To.TabIndex = 6
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Tlp_VoucherIdFromTo
        '
        Me.Tlp_VoucherIdFromTo.AutoSize = True
        Me.Tlp_VoucherIdFromTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_VoucherIdFromTo.ColumnCount = 4
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Txt_VoucherIdFrom, 1, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Txt_VoucherIdTo, 3, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Label21, 2, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Label22, 0, 0)
        Me.Tlp_VoucherIdFromTo.Location = New System.Drawing.Point(0, 60)
        Me.Tlp_VoucherIdFromTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_VoucherIdFromTo.Name = "Tlp_VoucherIdFromTo"
        Me.Tlp_VoucherIdFromTo.RowCount = 1
        Me.Tlp_VoucherIdFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_VoucherIdFromTo.Size = New System.Drawing.Size(380, 30)
        Me.Tlp_VoucherIdFromTo.TabIndex = 2
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(53, 3)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(58, 25)
        Me.Txt_VoucherIdFrom.TabIndex = 2
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(243, 3)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(58, 25)
        Me.Txt_VoucherIdTo.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(193, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 17)
        Me.Label21.TabIndex = 184
        Me.Label21.Text = "To #"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 30)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "From #"
        '
        'Tlp_RefFind
        '
        Me.Tlp_RefFind.AutoSize = True
        Me.Tlp_RefFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RefFind.ColumnCount = 2
        Me.Tlp_RefFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RefFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RefFind.Controls.Add(Me.Txt_RefFind, 1, 0)
        Me.Tlp_RefFind.Controls.Add(Me.Label28, 0, 0)
        Me.Tlp_RefFind.Location = New System.Drawing.Point(0, 90)
        Me.Tlp_RefFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RefFind.Name = "Tlp_RefFind"
        Me.Tlp_RefFind.RowCount = 1
        Me.Tlp_RefFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RefFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RefFind.TabIndex = 3
        '
        'Txt_RefFind
        '
        Me.Txt_RefFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RefFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_RefFind.Name = "Txt_RefFind"
        Me.Txt_RefFind.Size = New System.Drawing.Size(279, 25)
        Me.Txt_RefFind.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(3, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(30, 17)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "Ref."
        '
        'Tlp_VehicleFind
        '
        Me.Tlp_VehicleFind.AutoSize = True
        Me.Tlp_VehicleFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_VehicleFind.ColumnCount = 2
        Me.Tlp_VehicleFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_VehicleFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_VehicleFind.Controls.Add(Me.Txt_VehicleFind, 1, 0)
        Me.Tlp_VehicleFind.Controls.Add(Me.Lbl_VehicleFind, 0, 0)
        Me.Tlp_VehicleFind.Location = New System.Drawing.Point(0, 120)
        Me.Tlp_VehicleFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_VehicleFind.Name = "Tlp_VehicleFind"
        Me.Tlp_VehicleFind.RowCount = 1
        Me.Tlp_VehicleFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_VehicleFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_VehicleFind.TabIndex = 4
        '
        'Txt_VehicleFind
        '
        Me.Txt_VehicleFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VehicleFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_VehicleFind.Name = "Txt_VehicleFind"
        Me.Txt_VehicleFind.Size = New System.Drawing.Size(279, 25)
        Me.Txt_VehicleFind.TabIndex = 1
        '
        'Lbl_VehicleFind
        '
        Me.Lbl_VehicleFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_VehicleFind.AutoSize = True
        Me.Lbl_VehicleFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VehicleFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_VehicleFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_VehicleFind.Name = "Lbl_VehicleFind"
        Me.Lbl_VehicleFind.Size = New System.Drawing.Size(32, 17)
        Me.Lbl_VehicleFind.TabIndex = 196
        Me.Lbl_VehicleFind.Text = "Veh."
        '
        'Tlp_RepFind
        '
        Me.Tlp_RepFind.AutoSize = True
        Me.Tlp_RepFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RepFind.ColumnCount = 2
        Me.Tlp_RepFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RepFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RepFind.Controls.Add(Me.SlcMultiCombo_RepFind, 1, 0)
        Me.Tlp_RepFind.Controls.Add(Me.Lbl_RepFind, 0, 0)
        Me.Tlp_RepFind.Location = New System.Drawing.Point(0, 150)
        Me.Tlp_RepFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RepFind.Name = "Tlp_RepFind"
        Me.Tlp_RepFind.RowCount = 1
        Me.Tlp_RepFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RepFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RepFind.TabIndex = 5
        '
        'SlcMultiCombo_RepFind
        '
        Me.SlcMultiCombo_RepFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_RepFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_RepFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_RepFind.MyId = ""
        Me.SlcMultiCombo_RepFind.MyText = ""
        Me.SlcMultiCombo_RepFind.Name = "SlcMultiCombo_RepFind"
        Me.SlcMultiCombo_RepFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_RepFind.TabIndex = 8
        '
        'Lbl_RepFind
        '
        Me.Lbl_RepFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RepFind.AutoSize = True
        Me.Lbl_RepFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_RepFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RepFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_RepFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_RepFind.Name = "Lbl_RepFind"
        Me.Lbl_RepFind.Size = New System.Drawing.Size(31, 17)
        Me.Lbl_RepFind.TabIndex = 188
        Me.Lbl_RepFind.Text = "Rep"
        '
        'Tlp_MmFind
        '
        Me.Tlp_MmFind.AutoSize = True
        Me.Tlp_MmFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_MmFind.ColumnCount = 2
        Me.Tlp_MmFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_MmFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_MmFind.Controls.Add(Me.SlcMultiCombo_MmFind, 1, 0)
        Me.Tlp_MmFind.Controls.Add(Me.Lbl_MmFind, 0, 0)
        Me.Tlp_MmFind.Location = New System.Drawing.Point(0, 180)
        Me.Tlp_MmFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_MmFind.Name = "Tlp_MmFind"
        Me.Tlp_MmFind.RowCount = 1
        Me.Tlp_MmFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_MmFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_MmFind.TabIndex = 6
        '
        'SlcMultiCombo_MmFind
        '
        Me.SlcMultiCombo_MmFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_MmFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_MmFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_MmFind.MyId = ""
        Me.SlcMultiCombo_MmFind.MyText = ""
        Me.SlcMultiCombo_MmFind.Name = "SlcMultiCombo_MmFind"
        Me.SlcMultiCombo_MmFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_MmFind.TabIndex = 8
        '
        'Lbl_MmFind
        '
        Me.Lbl_MmFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MmFind.AutoSize = True
        Me.Lbl_MmFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_MmFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MmFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_MmFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_MmFind.Name = "Lbl_MmFind"
        Me.Lbl_MmFind.Size = New System.Drawing.Size(32, 17)
        Me.Lbl_MmFind.TabIndex = 188
        Me.Lbl_MmFind.Text = "MM"
        '
        'Tlp_CustomerFind
        '
        Me.Tlp_CustomerFind.AutoSize = True
        Me.Tlp_CustomerFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustomerFind.ColumnCount = 2
        Me.Tlp_CustomerFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CustomerFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CustomerFind.Controls.Add(Me.Lbl_PartyNameFind, 0, 0)
        Me.Tlp_CustomerFind.Controls.Add(Me.SlcMultiCombo_CustomerFind, 1, 0)
        Me.Tlp_CustomerFind.Location = New System.Drawing.Point(386, 0)
        Me.Tlp_CustomerFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustomerFind.Name = "Tlp_CustomerFind"
        Me.Tlp_CustomerFind.RowCount = 1
        Me.Tlp_CustomerFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_CustomerFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_CustomerFind.TabIndex = 7
        '
        'Lbl_PartyNameFind
        '
        Me.Lbl_PartyNameFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PartyNameFind.AutoSize = True
        Me.Lbl_PartyNameFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PartyNameFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyNameFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_PartyNameFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_PartyNameFind.Name = "Lbl_PartyNameFind"
        Me.Lbl_PartyNameFind.Size = New System.Drawing.Size(37, 17)
        Me.Lbl_PartyNameFind.TabIndex = 187
        Me.Lbl_PartyNameFind.Text = "Party"
        '
        'SlcMultiCombo_CustomerFind
        '
        Me.SlcMultiCombo_CustomerFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_CustomerFind.MyId = ""
        Me.SlcMultiCombo_CustomerFind.MyText = ""
        Me.SlcMultiCombo_CustomerFind.Name = "SlcMultiCombo_CustomerFind"
        Me.SlcMultiCombo_CustomerFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustomerFind.TabIndex = 4
        '
        'Tlp_FindCustCellNumber
        '
        Me.Tlp_FindCustCellNumber.AutoSize = True
        Me.Tlp_FindCustCellNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FindCustCellNumber.ColumnCount = 2
        Me.Tlp_FindCustCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FindCustCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FindCustCellNumber.Controls.Add(Me.Txt_FindCustCellNumber, 1, 0)
        Me.Tlp_FindCustCellNumber.Controls.Add(Me.Lbl_FindCustCellNumber, 0, 0)
        Me.Tlp_FindCustCellNumber.Location = New System.Drawing.Point(386, 30)
        Me.Tlp_FindCustCellNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FindCustCellNumber.Name = "Tlp_FindCustCellNumber"
        Me.Tlp_FindCustCellNumber.RowCount = 1
        Me.Tlp_FindCustCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FindCustCellNumber.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_FindCustCellNumber.TabIndex = 8
        '
        'Txt_FindCustCellNumber
        '
        Me.Txt_FindCustCellNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindCustCellNumber.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindCustCellNumber.Name = "Txt_FindCustCellNumber"
        Me.Txt_FindCustCellNumber.Size = New System.Drawing.Size(277, 25)
        Me.Txt_FindCustCellNumber.TabIndex = 9
        '
        'Lbl_FindCustCellNumber
        '
        Me.Lbl_FindCustCellNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FindCustCellNumber.AutoSize = True
        Me.Lbl_FindCustCellNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FindCustCellNumber.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_FindCustCellNumber.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_FindCustCellNumber.Name = "Lbl_FindCustCellNumber"
        Me.Lbl_FindCustCellNumber.Size = New System.Drawing.Size(44, 17)
        Me.Lbl_FindCustCellNumber.TabIndex = 192
        Me.Lbl_FindCustCellNumber.Text = "Cell. #"
        '
        'Tlp_FindCustName
        '
        Me.Tlp_FindCustName.AutoSize = True
        Me.Tlp_FindCustName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FindCustName.ColumnCount = 2
        Me.Tlp_FindCustName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FindCustName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FindCustName.Controls.Add(Me.Txt_FindCustName, 1, 0)
        Me.Tlp_FindCustName.Controls.Add(Me.Lbl_FindCustName, 0, 0)
        Me.Tlp_FindCustName.Location = New System.Drawing.Point(386, 60)
        Me.Tlp_FindCustName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FindCustName.Name = "Tlp_FindCustName"
        Me.Tlp_FindCustName.RowCount = 1
        Me.Tlp_FindCustName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FindCustName.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_FindCustName.TabIndex = 9
        '
        'Txt_FindCustName
        '
        Me.Txt_FindCustName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindCustName.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindCustName.Name = "Txt_FindCustName"
        Me.Txt_FindCustName.Size = New System.Drawing.Size(277, 25)
        Me.Txt_FindCustName.TabIndex = 9
        '
        'Lbl_FindCustName
        '
        Me.Lbl_FindCustName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FindCustName.AutoSize = True
        Me.Lbl_FindCustName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FindCustName.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_FindCustName.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_FindCustName.Name = "Lbl_FindCustName"
        Me.Lbl_FindCustName.Size = New System.Drawing.Size(43, 17)
        Me.Lbl_FindCustName.TabIndex = 192
        Me.Lbl_FindCustName.Text = "Name"
        '
        'Tlp_FindCustAddress
        '
        Me.Tlp_FindCustAddress.AutoSize = True
        Me.Tlp_FindCustAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FindCustAddress.ColumnCount = 2
        Me.Tlp_FindCustAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FindCustAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FindCustAddress.Controls.Add(Me.Txt_FindCustAddress, 1, 0)
        Me.Tlp_FindCustAddress.Controls.Add(Me.lbl_FindCustAddress, 0, 0)
        Me.Tlp_FindCustAddress.Location = New System.Drawing.Point(386, 90)
        Me.Tlp_FindCustAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FindCustAddress.Name = "Tlp_FindCustAddress"
        Me.Tlp_FindCustAddress.RowCount = 1
        Me.Tlp_FindCustAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FindCustAddress.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_FindCustAddress.TabIndex = 10
        '
        'Txt_FindCustAddress
        '
        Me.Txt_FindCustAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindCustAddress.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindCustAddress.Name = "Txt_FindCustAddress"
        Me.Txt_FindCustAddress.Size = New System.Drawing.Size(277, 25)
        Me.Txt_FindCustAddress.TabIndex = 9
        '
        'lbl_FindCustAddress
        '
        Me.lbl_FindCustAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_FindCustAddress.AutoSize = True
        Me.lbl_FindCustAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FindCustAddress.ForeColor = System.Drawing.Color.Navy
        Me.lbl_FindCustAddress.Location = New System.Drawing.Point(3, 6)
        Me.lbl_FindCustAddress.Name = "lbl_FindCustAddress"
        Me.lbl_FindCustAddress.Size = New System.Drawing.Size(56, 17)
        Me.lbl_FindCustAddress.TabIndex = 192
        Me.lbl_FindCustAddress.Text = "Address"
        '
        'Tlp_LocationFindFrom
        '
        Me.Tlp_LocationFindFrom.AutoSize = True
        Me.Tlp_LocationFindFrom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationFindFrom.ColumnCount = 2
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LocationFindFrom.Controls.Add(Me.Lbl_LocationFindFrom, 0, 0)
        Me.Tlp_LocationFindFrom.Controls.Add(Me.SlcMultiCombo_LocationFindFrom, 1, 0)
        Me.Tlp_LocationFindFrom.Location = New System.Drawing.Point(386, 120)
        Me.Tlp_LocationFindFrom.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationFindFrom.Name = "Tlp_LocationFindFrom"
        Me.Tlp_LocationFindFrom.RowCount = 1
        Me.Tlp_LocationFindFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LocationFindFrom.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LocationFindFrom.TabIndex = 11
        '
        'Lbl_LocationFindFrom
        '
        Me.Lbl_LocationFindFrom.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LocationFindFrom.AutoSize = True
        Me.Lbl_LocationFindFrom.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LocationFindFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LocationFindFrom.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_LocationFindFrom.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_LocationFindFrom.Name = "Lbl_LocationFindFrom"
        Me.Lbl_LocationFindFrom.Size = New System.Drawing.Size(38, 17)
        Me.Lbl_LocationFindFrom.TabIndex = 187
        Me.Lbl_LocationFindFrom.Text = "From"
        '
        'SlcMultiCombo_LocationFindFrom
        '
        Me.SlcMultiCombo_LocationFindFrom.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LocationFindFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LocationFindFrom.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_LocationFindFrom.MyId = ""
        Me.SlcMultiCombo_LocationFindFrom.MyText = ""
        Me.SlcMultiCombo_LocationFindFrom.Name = "SlcMultiCombo_LocationFindFrom"
        Me.SlcMultiCombo_LocationFindFrom.Size = New System.Drawing.Size(277, 20)
    End Sub
End Class
