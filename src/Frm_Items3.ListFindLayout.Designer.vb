Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(3, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 15)
        Me.Label28.TabIndex = 8001
        Me.Label28.Text = "Unit Details"
        Me.Lbl_CurrencyFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_CurrencyFind.AutoSize = True
        Me.Lbl_CurrencyFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_CurrencyFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CurrencyFind.Location = New System.Drawing.Point(219, 6)
        Me.Lbl_CurrencyFind.Name = "Lbl_CurrencyFind"
        Me.Lbl_CurrencyFind.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_CurrencyFind.TabIndex = 8001
        Me.Lbl_CurrencyFind.Text = "Curr."
        Me.Lbl_CurrencyFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_Curr2Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Curr2Find.AutoSize = True
        Me.Txt_Curr2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Curr2Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Curr2Find.Location = New System.Drawing.Point(219, 58)
        Me.Txt_Curr2Find.Name = "Txt_Curr2Find"
        Me.Txt_Curr2Find.Size = New System.Drawing.Size(32, 13)
        Me.Txt_Curr2Find.TabIndex = 8001
        Me.Txt_Curr2Find.Text = "Curr."
        Me.Txt_Curr2Find.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_Curr3Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Curr3Find.AutoSize = True
        Me.Txt_Curr3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Curr3Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Curr3Find.Location = New System.Drawing.Point(219, 84)
        Me.Txt_Curr3Find.Name = "Txt_Curr3Find"
        Me.Txt_Curr3Find.Size = New System.Drawing.Size(32, 13)
        Me.Txt_Curr3Find.TabIndex = 8001
        Me.Txt_Curr3Find.Text = "Curr."
        Me.Txt_Curr3Find.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_Curr4Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Curr4Find.AutoSize = True
        Me.Txt_Curr4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Curr4Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Curr4Find.Location = New System.Drawing.Point(219, 110)
        Me.Txt_Curr4Find.Name = "Txt_Curr4Find"
        Me.Txt_Curr4Find.Size = New System.Drawing.Size(32, 13)
        Me.Txt_Curr4Find.TabIndex = 8001
        Me.Txt_Curr4Find.Text = "Curr."
        Me.Txt_Curr4Find.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(663, 20)
        Me.Label15.TabIndex = 193
        Me.Label15.Text = "Rate Change"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Tb_RateChange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_RateChange.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_RateChange.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_RateChangeCancel, Me.Tb_RateChangeOK})
        Me.Tb_RateChange.Location = New System.Drawing.Point(0, 160)
        Me.Tb_RateChange.Name = "Tb_RateChange"
        Me.Tb_RateChange.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_RateChange.Size = New System.Drawing.Size(661, 27)
        Me.Tb_RateChange.TabIndex = 189
        Me.Tb_RateChange.Text = "ToolStrip2"
        Me.Tb_RateChangeCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_RateChangeCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_RateChangeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_RateChangeCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_RateChangeCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_RateChangeCancel.Image = CType(resources.GetObject("Tb_RateChangeCancel.Image"), System.Drawing.Image)
        Me.Tb_RateChangeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_RateChangeCancel.Name = "Tb_RateChangeCancel"
        Me.Tb_RateChangeCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_RateChangeCancel.Text = "Cance&l"
        Me.Tb_RateChangeOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_RateChangeOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_RateChangeOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_RateChangeOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_RateChangeOK.ForeColor = System.Drawing.Color.White
        Me.Tb_RateChangeOK.Image = CType(resources.GetObject("Tb_RateChangeOK.Image"), System.Drawing.Image)
        Me.Tb_RateChangeOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_RateChangeOK.Name = "Tb_RateChangeOK"
        Me.Tb_RateChangeOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_RateChangeOK.Text = "&Ok"
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.ToolStripSeparator1, Me.Tb_ActionChangeHead, Me.Tb_ActionSetDiscRateAsMrpRate, Me.Tb_ActionUpdateRateByPercent, Me.Tb_ActionUpdateRate, Me.Tb_ActionChangeTax, Me.Tb_ActionChangeMultiplier, Me.Tb_ActionDoCostingSelected, Me.Tb_ActionUpdateGroup1, Me.Tb_ActionDeleteSelected, Me.Tb_ActionUpdateName2, Me.Tb_ActionPrintSelected, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.Txt_StandingCount, Me.ToolStripLabel3, Me.Txt_StandingAt, Me.ToolStripLabel1})
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 645)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1438, 25)
        Me.tb_ResultActions.TabIndex = 233
        Me.tb_ResultActions.Text = "ToolStrip2"
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll.Text = "Select &All"
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone.Text = "Select N&one"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.Tb_ActionChangeHead.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_ActionChangeHead.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeHead.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeHead.Image = CType(resources.GetObject("Tb_ActionChangeHead.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeHead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeHead.Name = "Tb_ActionChangeHead"
        Me.Tb_ActionChangeHead.Size = New System.Drawing.Size(127, 22)
        Me.Tb_ActionChangeHead.Text = "Change Head Selected"
        Me.Tb_ActionSetDiscRateAsMrpRate.BackColor = System.Drawing.Color.Gold
        Me.Tb_ActionSetDiscRateAsMrpRate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSetDiscRateAsMrpRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSetDiscRateAsMrpRate.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSetDiscRateAsMrpRate.Image = CType(resources.GetObject("Tb_ActionSetDiscRateAsMrpRate.Image"), System.Drawing.Image)
        Me.Tb_ActionSetDiscRateAsMrpRate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSetDiscRateAsMrpRate.Name = "Tb_ActionSetDiscRateAsMrpRate"
        Me.Tb_ActionSetDiscRateAsMrpRate.Size = New System.Drawing.Size(118, 22)
        Me.Tb_ActionSetDiscRateAsMrpRate.Text = "Set Disc.Rate As MRP"
        Me.Tb_ActionUpdateRateByPercent.BackColor = System.Drawing.Color.Indigo
        Me.Tb_ActionUpdateRateByPercent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionUpdateRateByPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionUpdateRateByPercent.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionUpdateRateByPercent.Image = CType(resources.GetObject("Tb_ActionUpdateRateByPercent.Image"), System.Drawing.Image)
        Me.Tb_ActionUpdateRateByPercent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionUpdateRateByPercent.Name = "Tb_ActionUpdateRateByPercent"
        Me.Tb_ActionUpdateRateByPercent.Size = New System.Drawing.Size(135, 22)
        Me.Tb_ActionUpdateRateByPercent.Text = "% Rate Change Selected"
        Me.Tb_ActionUpdateRate.BackColor = System.Drawing.Color.ForestGreen
        Me.Tb_ActionUpdateRate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionUpdateRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionUpdateRate.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionUpdateRate.Image = CType(resources.GetObject("Tb_ActionUpdateRate.Image"), System.Drawing.Image)
        Me.Tb_ActionUpdateRate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionUpdateRate.Name = "Tb_ActionUpdateRate"
        Me.Tb_ActionUpdateRate.Size = New System.Drawing.Size(123, 22)
        Me.Tb_ActionUpdateRate.Text = "Rate Change Selected"
        Me.Tb_ActionChangeTax.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Tb_ActionChangeTax.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeTax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeTax.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionChangeTax.Image = CType(resources.GetObject("Tb_ActionChangeTax.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeTax.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeTax.Name = "Tb_ActionChangeTax"
        Me.Tb_ActionChangeTax.Size = New System.Drawing.Size(116, 22)
        Me.Tb_ActionChangeTax.Text = "Change Tax Selected"
        Me.Tb_ActionChangeMultiplier.BackColor = System.Drawing.Color.MidnightBlue
        Me.Tb_ActionChangeMultiplier.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeMultiplier.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeMultiplier.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeMultiplier.Image = CType(resources.GetObject("Tb_ActionChangeMultiplier.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeMultiplier.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeMultiplier.Name = "Tb_ActionChangeMultiplier"
        Me.Tb_ActionChangeMultiplier.Size = New System.Drawing.Size(150, 22)
        Me.Tb_ActionChangeMultiplier.Text = "Change Multiplier Selected"
        Me.Tb_ActionDoCostingSelected.BackColor = System.Drawing.Color.Orange
        Me.Tb_ActionDoCostingSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDoCostingSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDoCostingSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionDoCostingSelected.Image = CType(resources.GetObject("Tb_ActionDoCostingSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDoCostingSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDoCostingSelected.Name = "Tb_ActionDoCostingSelected"
        Me.Tb_ActionDoCostingSelected.Size = New System.Drawing.Size(115, 22)
        Me.Tb_ActionDoCostingSelected.Text = "Do Costing Selected"
        Me.Tb_ActionUpdateGroup1.BackColor = System.Drawing.Color.Blue
        Me.Tb_ActionUpdateGroup1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionUpdateGroup1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionUpdateGroup1.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionUpdateGroup1.Image = CType(resources.GetObject("Tb_ActionUpdateGroup1.Image"), System.Drawing.Image)
        Me.Tb_ActionUpdateGroup1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionUpdateGroup1.Name = "Tb_ActionUpdateGroup1"
        Me.Tb_ActionUpdateGroup1.Size = New System.Drawing.Size(139, 22)
        Me.Tb_ActionUpdateGroup1.Text = "Group1 Change Selected"
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.Red
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(90, 22)
        Me.Tb_ActionDeleteSelected.Text = "Delete Selected"
        Me.Tb_ActionUpdateName2.BackColor = System.Drawing.Color.Chartreuse
        Me.Tb_ActionUpdateName2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionUpdateName2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionUpdateName2.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionUpdateName2.Image = CType(resources.GetObject("Tb_ActionUpdateName2.Image"), System.Drawing.Image)
        Me.Tb_ActionUpdateName2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionUpdateName2.Name = "Tb_ActionUpdateName2"
        Me.Tb_ActionUpdateName2.Size = New System.Drawing.Size(135, 22)
        Me.Tb_ActionUpdateName2.Text = "Name2 Change Selected"
        Me.Tb_ActionPrintSelected.BackColor = System.Drawing.Color.Yellow
        Me.Tb_ActionPrintSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionPrintSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionPrintSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionPrintSelected.Image = CType(resources.GetObject("Tb_ActionPrintSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionPrintSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionPrintSelected.Name = "Tb_ActionPrintSelected"
        Me.Tb_ActionPrintSelected.Size = New System.Drawing.Size(81, 17)
        Me.Tb_ActionPrintSelected.Text = "Print Selected"
        Me.Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusTotalCount.Image = CType(resources.GetObject("Tb_StatusTotalCount.Image"), System.Drawing.Image)
        Me.Tb_StatusTotalCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusTotalCount.Name = "Tb_StatusTotalCount"
        Me.Tb_StatusTotalCount.Size = New System.Drawing.Size(13, 15)
        Me.Tb_StatusTotalCount.Text = "0"
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel6.Image = CType(resources.GetObject("ToolStripLabel6.Image"), System.Drawing.Image)
        Me.ToolStripLabel6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(18, 15)
        Me.ToolStripLabel6.Text = "of"
        Me.Tb_StatusSelectedCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelectedCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 15)
        Me.Tb_StatusSelectedCount.Text = "0"
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Image = CType(resources.GetObject("ToolStripLabel2.Image"), System.Drawing.Image)
        Me.ToolStripLabel2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 15)
        Me.ToolStripLabel2.Text = "Selected :"
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Size = New System.Drawing.Size(13, 15)
        Me.Txt_StandingCount.Text = "0"
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(18, 15)
        Me.ToolStripLabel3.Text = "of"
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Size = New System.Drawing.Size(13, 15)
        Me.Txt_StandingAt.Text = "0"
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(73, 15)
        Me.ToolStripLabel1.Text = "Standing at: "
        Me.Tlp_Result.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Result.ColumnCount = 3
        Me.Tlp_Result.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tlp_Result.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Result.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 259.0!))
        Me.Tlp_Result.Controls.Add(Me.Txt_RefFind, 2, 4)
        Me.Tlp_Result.Controls.Add(Me.Lbl_RefFind, 0, 4)
        Me.Tlp_Result.Controls.Add(Me.Cmd_PrintResult, 2, 15)
        Me.Tlp_Result.Controls.Add(Me.SlcMultiCombo_ItemsHeadOfAccountFind, 2, 8)
        Me.Tlp_Result.Controls.Add(Me.Chk_ItemsHeadOfAccountFind, 1, 8)
        Me.Tlp_Result.Controls.Add(Me.Lbl_ItemsHeadOfAccountFind, 0, 8)
        Me.Tlp_Result.Controls.Add(Me.SlcMultiCombo_BrandFind, 2, 9)
        Me.Tlp_Result.Controls.Add(Me.Chk_BrandCustFind, 1, 9)
        Me.Tlp_Result.Controls.Add(Me.Lbl_BrandCustFind, 0, 9)
        Me.Tlp_Result.Controls.Add(Me.Label1, 0, 2)
        Me.Tlp_Result.Controls.Add(Me.Cmb_IsPostableFind, 2, 2)
        Me.Tlp_Result.Controls.Add(Me.Cmb_OriginFind, 2, 11)
        Me.Tlp_Result.Controls.Add(Me.Cmb_Group1Find, 2, 12)
        Me.Tlp_Result.Controls.Add(Me.Cmb_Group2Find, 2, 13)
        Me.Tlp_Result.Controls.Add(Me.Chk_Group2Find, 1, 13)
        Me.Tlp_Result.Controls.Add(Me.Chk_Group1Find, 1, 12)
        Me.Tlp_Result.Controls.Add(Me.Chk_OriginFind, 1, 11)
        Me.Tlp_Result.Controls.Add(Me.Lbl_Group2Find, 0, 13)
        Me.Tlp_Result.Controls.Add(Me.Lbl_Group1Find, 0, 12)
        Me.Tlp_Result.Controls.Add(Me.Lbl_VoucherIdFrom, 0, 0)
        Me.Tlp_Result.Controls.Add(Me.Cmd_ShowResults, 2, 14)
        Me.Tlp_Result.Controls.Add(Me.Cmb_BrandFind, 2, 10)
        Me.Tlp_Result.Controls.Add(Me.Chk_BrandFind, 1, 10)
        Me.Tlp_Result.Controls.Add(Me.Txt_VoucherIdFrom, 2, 0)
        Me.Tlp_Result.Controls.Add(Me.Cmb_ItemsCategoryFind, 2, 7)
        Me.Tlp_Result.Controls.Add(Me.Chk_ItemCategoryFind, 1, 7)
        Me.Tlp_Result.Controls.Add(Me.Lbl_VoucherIdTo, 0, 1)
        Me.Tlp_Result.Controls.Add(Me.Txt_VoucherIdTo, 2, 1)
        Me.Tlp_Result.Controls.Add(Me.Lbl_ItemsCategoryFind, 0, 7)
        Me.Tlp_Result.Controls.Add(Me.Lbl_BrandFind, 0, 10)
        Me.Tlp_Result.Controls.Add(Me.Lbl_ItemFind, 0, 6)
        Me.Tlp_Result.Controls.Add(Me.Txt_ItemFind, 2, 6)
        Me.Tlp_Result.Controls.Add(Me.Lbl_OriginFind, 0, 11)
        Me.Tlp_Result.Controls.Add(Me.Lbl_barcodeFind, 0, 5)
        Me.Tlp_Result.Controls.Add(Me.Txt_barcodeFind, 2, 5)
        Me.Tlp_Result.Controls.Add(Me.Lbl_UnitLevel, 0, 3)
        Me.Tlp_Result.Controls.Add(Me.Cmb_UnitLevel, 2, 3)
        Me.Tlp_Result.Location = New System.Drawing.Point(8, 6)
        Me.Tlp_Result.Name = "Tlp_Result"
        Me.Tlp_Result.RowCount = 16
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Result.Size = New System.Drawing.Size(359, 440)
        Me.Tlp_Result.TabIndex = 0
        Me.Tlp_Result.TabStop = True
        Me.Txt_RefFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RefFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_RefFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_RefFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RefFind.Location = New System.Drawing.Point(103, 107)
        Me.Txt_RefFind.Name = "Txt_RefFind"
        Me.Txt_RefFind.Size = New System.Drawing.Size(253, 22)
        Me.Txt_RefFind.TabIndex = 4
        Me.Lbl_RefFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RefFind.AutoSize = True
        Me.Lbl_RefFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_RefFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RefFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RefFind.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_RefFind.Name = "Lbl_RefFind"
        Me.Lbl_RefFind.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_RefFind.TabIndex = 239
        Me.Lbl_RefFind.Text = "Ref. Code"
        Me.Cmd_PrintResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintResult.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_PrintResult.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_PrintResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_PrintResult.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PrintResult.Location = New System.Drawing.Point(252, 399)
        Me.Cmd_PrintResult.Name = "Cmd_PrintResult"
        Me.Cmd_PrintResult.Size = New System.Drawing.Size(104, 25)
        Me.Cmd_PrintResult.TabIndex = 22
        Me.Cmd_PrintResult.Text = "Print Result"
        Me.Cmd_PrintResult.UseVisualStyleBackColor = False
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.Location = New System.Drawing.Point(103, 211)
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.MyId = CType("", Object)
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.MyText = CType("", Object)
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.Name = "SlcMultiCombo_ItemsHeadOfAccountFind"
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.Size = New System.Drawing.Size(253, 20)
        Me.SlcMultiCombo_ItemsHeadOfAccountFind.TabIndex = 10
        Me.Chk_ItemsHeadOfAccountFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_ItemsHeadOfAccountFind.AutoSize = True
        Me.Chk_ItemsHeadOfAccountFind.Checked = True
        Me.Chk_ItemsHeadOfAccountFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_ItemsHeadOfAccountFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ItemsHeadOfAccountFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ItemsHeadOfAccountFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ItemsHeadOfAccountFind.Location = New System.Drawing.Point(84, 215)
        Me.Chk_ItemsHeadOfAccountFind.Name = "Chk_ItemsHeadOfAccountFind"
        Me.Chk_ItemsHeadOfAccountFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_ItemsHeadOfAccountFind.TabIndex = 9
        Me.Chk_ItemsHeadOfAccountFind.UseVisualStyleBackColor = True
        Me.Lbl_ItemsHeadOfAccountFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemsHeadOfAccountFind.AutoSize = True
        Me.Lbl_ItemsHeadOfAccountFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemsHeadOfAccountFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemsHeadOfAccountFind.Location = New System.Drawing.Point(3, 214)
        Me.Lbl_ItemsHeadOfAccountFind.Name = "Lbl_ItemsHeadOfAccountFind"
        Me.Lbl_ItemsHeadOfAccountFind.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_ItemsHeadOfAccountFind.TabIndex = 13071
        Me.Lbl_ItemsHeadOfAccountFind.Text = "Class"
        Me.SlcMultiCombo_BrandFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_BrandFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BrandFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BrandFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_BrandFind.Location = New System.Drawing.Point(103, 237)
        Me.SlcMultiCombo_BrandFind.MyId = CType("", Object)
        Me.SlcMultiCombo_BrandFind.MyText = CType("", Object)
        Me.SlcMultiCombo_BrandFind.Name = "SlcMultiCombo_BrandFind"
        Me.SlcMultiCombo_BrandFind.Size = New System.Drawing.Size(253, 20)
        Me.SlcMultiCombo_BrandFind.TabIndex = 12
        Me.Chk_BrandCustFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_BrandCustFind.AutoSize = True
        Me.Chk_BrandCustFind.Checked = True
        Me.Chk_BrandCustFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_BrandCustFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_BrandCustFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BrandCustFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_BrandCustFind.Location = New System.Drawing.Point(84, 241)
        Me.Chk_BrandCustFind.Name = "Chk_BrandCustFind"
        Me.Chk_BrandCustFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BrandCustFind.TabIndex = 11
        Me.Chk_BrandCustFind.UseVisualStyleBackColor = True
        Me.Lbl_BrandCustFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BrandCustFind.AutoSize = True
        Me.Lbl_BrandCustFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BrandCustFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BrandCustFind.Location = New System.Drawing.Point(3, 240)
        Me.Lbl_BrandCustFind.Name = "Lbl_BrandCustFind"
        Me.Lbl_BrandCustFind.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_BrandCustFind.TabIndex = 13023
        Me.Lbl_BrandCustFind.Text = "Brand cust"
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "Type"
        Me.Cmb_IsPostableFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IsPostableFind.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_IsPostableFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_IsPostableFind.FormattingEnabled = True
        Me.Cmb_IsPostableFind.Location = New System.Drawing.Point(103, 55)
        Me.Cmb_IsPostableFind.Name = "Cmb_IsPostableFind"
        Me.Cmb_IsPostableFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_IsPostableFind.TabIndex = 2
        Me.Cmb_OriginFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_OriginFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_OriginFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_OriginFind.FormattingEnabled = True
        Me.Cmb_OriginFind.Location = New System.Drawing.Point(103, 289)
        Me.Cmb_OriginFind.Name = "Cmb_OriginFind"
        Me.Cmb_OriginFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_OriginFind.TabIndex = 16
        Me.Cmb_Group1Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_Group1Find.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group1Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group1Find.FormattingEnabled = True
        Me.Cmb_Group1Find.Location = New System.Drawing.Point(103, 315)
        Me.Cmb_Group1Find.Name = "Cmb_Group1Find"
        Me.Cmb_Group1Find.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_Group1Find.TabIndex = 18
        Me.Cmb_Group2Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_Group2Find.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group2Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group2Find.FormattingEnabled = True
        Me.Cmb_Group2Find.Location = New System.Drawing.Point(103, 341)
        Me.Cmb_Group2Find.Name = "Cmb_Group2Find"
        Me.Cmb_Group2Find.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_Group2Find.TabIndex = 20
        Me.Chk_Group2Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_Group2Find.AutoSize = True
        Me.Chk_Group2Find.Checked = True
        Me.Chk_Group2Find.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Group2Find.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Group2Find.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Group2Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Group2Find.Location = New System.Drawing.Point(84, 345)
        Me.Chk_Group2Find.Name = "Chk_Group2Find"
        Me.Chk_Group2Find.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Group2Find.TabIndex = 19
        Me.Chk_Group2Find.UseVisualStyleBackColor = True
        Me.Chk_Group1Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_Group1Find.AutoSize = True
        Me.Chk_Group1Find.Checked = True
        Me.Chk_Group1Find.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Group1Find.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Group1Find.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Group1Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Group1Find.Location = New System.Drawing.Point(84, 319)
        Me.Chk_Group1Find.Name = "Chk_Group1Find"
        Me.Chk_Group1Find.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Group1Find.TabIndex = 17
        Me.Chk_Group1Find.UseVisualStyleBackColor = True
        Me.Chk_OriginFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_OriginFind.AutoSize = True
        Me.Chk_OriginFind.Checked = True
        Me.Chk_OriginFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_OriginFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_OriginFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_OriginFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_OriginFind.Location = New System.Drawing.Point(84, 293)
        Me.Chk_OriginFind.Name = "Chk_OriginFind"
        Me.Chk_OriginFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_OriginFind.TabIndex = 15
        Me.Chk_OriginFind.UseVisualStyleBackColor = True
        Me.Lbl_Group2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group2Find.AutoSize = True
        Me.Lbl_Group2Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group2Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group2Find.Location = New System.Drawing.Point(3, 344)
        Me.Lbl_Group2Find.Name = "Lbl_Group2Find"
        Me.Lbl_Group2Find.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group2Find.TabIndex = 13029
        Me.Lbl_Group2Find.Text = "Group2"
        Me.Lbl_Group1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group1Find.AutoSize = True
        Me.Lbl_Group1Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group1Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group1Find.Location = New System.Drawing.Point(3, 318)
        Me.Lbl_Group1Find.Name = "Lbl_Group1Find"
        Me.Lbl_Group1Find.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group1Find.TabIndex = 13029
        Me.Lbl_Group1Find.Text = "Group1"
        Me.Lbl_VoucherIdFrom.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_VoucherIdFrom.AutoSize = True
        Me.Lbl_VoucherIdFrom.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VoucherIdFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_VoucherIdFrom.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_VoucherIdFrom.Name = "Lbl_VoucherIdFrom"
        Me.Lbl_VoucherIdFrom.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_VoucherIdFrom.TabIndex = 202
        Me.Lbl_VoucherIdFrom.Text = "From #"
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(252, 367)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(104, 26)
        Me.Cmd_ShowResults.TabIndex = 21
        Me.Cmd_ShowResults.Text = "&Show Result"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        Me.Cmb_BrandFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_BrandFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BrandFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BrandFind.FormattingEnabled = True
        Me.Cmb_BrandFind.Location = New System.Drawing.Point(103, 263)
        Me.Cmb_BrandFind.Name = "Cmb_BrandFind"
        Me.Cmb_BrandFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_BrandFind.TabIndex = 14
        Me.Chk_BrandFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_BrandFind.AutoSize = True
        Me.Chk_BrandFind.Checked = True
        Me.Chk_BrandFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_BrandFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_BrandFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BrandFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_BrandFind.Location = New System.Drawing.Point(84, 267)
        Me.Chk_BrandFind.Name = "Chk_BrandFind"
        Me.Chk_BrandFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BrandFind.TabIndex = 13
        Me.Chk_BrandFind.UseVisualStyleBackColor = True
        Me.Txt_VoucherIdFrom.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_VoucherIdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(103, 3)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(91, 22)
        Me.Txt_VoucherIdFrom.TabIndex = 0
        Me.Cmb_ItemsCategoryFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_ItemsCategoryFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ItemsCategoryFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ItemsCategoryFind.FormattingEnabled = True
        Me.Cmb_ItemsCategoryFind.Location = New System.Drawing.Point(103, 185)
        Me.Cmb_ItemsCategoryFind.Name = "Cmb_ItemsCategoryFind"
        Me.Cmb_ItemsCategoryFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_ItemsCategoryFind.TabIndex = 8
        Me.Chk_ItemCategoryFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_ItemCategoryFind.AutoSize = True
        Me.Chk_ItemCategoryFind.Checked = True
        Me.Chk_ItemCategoryFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_ItemCategoryFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ItemCategoryFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ItemCategoryFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ItemCategoryFind.Location = New System.Drawing.Point(84, 189)
        Me.Chk_ItemCategoryFind.Name = "Chk_ItemCategoryFind"
        Me.Chk_ItemCategoryFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_ItemCategoryFind.TabIndex = 7
        Me.Chk_ItemCategoryFind.UseVisualStyleBackColor = True
        Me.Lbl_VoucherIdTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_VoucherIdTo.AutoSize = True
        Me.Lbl_VoucherIdTo.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VoucherIdTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_VoucherIdTo.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_VoucherIdTo.Name = "Lbl_VoucherIdTo"
        Me.Lbl_VoucherIdTo.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_VoucherIdTo.TabIndex = 203
        Me.Lbl_VoucherIdTo.Text = "To #"
        Me.Txt_VoucherIdTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_VoucherIdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(103, 29)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(91, 22)
        Me.Txt_VoucherIdTo.TabIndex = 1
        Me.Lbl_ItemsCategoryFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemsCategoryFind.AutoSize = True
        Me.Lbl_ItemsCategoryFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemsCategoryFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemsCategoryFind.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_ItemsCategoryFind.Name = "Lbl_ItemsCategoryFind"
        Me.Lbl_ItemsCategoryFind.Size = New System.Drawing.Size(53, 13)
        Me.Lbl_ItemsCategoryFind.TabIndex = 13024
        Me.Lbl_ItemsCategoryFind.Text = "Category"
        Me.Lbl_BrandFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BrandFind.AutoSize = True
        Me.Lbl_BrandFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
