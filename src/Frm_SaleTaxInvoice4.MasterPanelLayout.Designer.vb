Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice4))
        Tb_DeleteD_SizeColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_DeleteD_SizeColor.ForeColor = System.Drawing.Color.White
        Tb_DeleteD_SizeColor.Image = CType(resources.GetObject("Tb_DeleteD_SizeColor.Image"), System.Drawing.Image)
        Tb_DeleteD_SizeColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_DeleteD_SizeColor.Name = "Tb_DeleteD_SizeColor"
        Tb_DeleteD_SizeColor.Size = New System.Drawing.Size(44, 22)
        Tb_DeleteD_SizeColor.Text = "&Delete"
        Tb_EditD_SizeColor.BackColor = System.Drawing.Color.DimGray
        Tb_EditD_SizeColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_EditD_SizeColor.ForeColor = System.Drawing.Color.White
        Tb_EditD_SizeColor.Image = CType(resources.GetObject("Tb_EditD_SizeColor.Image"), System.Drawing.Image)
        Tb_EditD_SizeColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_EditD_SizeColor.Name = "Tb_EditD_SizeColor"
        Tb_EditD_SizeColor.Size = New System.Drawing.Size(31, 22)
        Tb_EditD_SizeColor.Text = "&Edit"
        Tb_RepairBrokenJobLink.BackColor = System.Drawing.Color.RoyalBlue
        Tb_RepairBrokenJobLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_RepairBrokenJobLink.ForeColor = System.Drawing.Color.White
        Tb_RepairBrokenJobLink.Image = CType(resources.GetObject("Tb_RepairBrokenJobLink.Image"), System.Drawing.Image)
        Tb_RepairBrokenJobLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_RepairBrokenJobLink.Name = "Tb_RepairBrokenJobLink"
        Tb_RepairBrokenJobLink.Size = New System.Drawing.Size(132, 22)
        Tb_RepairBrokenJobLink.Text = "Repair Broken Job-Link"
        Tb_PrintTag.BackColor = System.Drawing.Color.MediumBlue
        Tb_PrintTag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_PrintTag.ForeColor = System.Drawing.Color.White
        Tb_PrintTag.Image = CType(resources.GetObject("Tb_PrintTag.Image"), System.Drawing.Image)
        Tb_PrintTag.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_PrintTag.Name = "Tb_PrintTag"
        Tb_PrintTag.Size = New System.Drawing.Size(57, 22)
        Tb_PrintTag.Text = "Print Tag"
        Cmd_ResizeDetailPanel.Anchor = System.Windows.Forms.AnchorStyles.None
        Cmd_ResizeDetailPanel.BackColor = System.Drawing.Color.Gray
        Cmd_ResizeDetailPanel.FlatAppearance.BorderSize = 0
        Cmd_ResizeDetailPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Cmd_ResizeDetailPanel.Font = New System.Drawing.Font("Arial", 8.25!)
        Cmd_ResizeDetailPanel.ForeColor = System.Drawing.Color.DimGray
        Cmd_ResizeDetailPanel.Location = New System.Drawing.Point(429, 17)
        Cmd_ResizeDetailPanel.Name = "Cmd_ResizeDetailPanel"
        Cmd_ResizeDetailPanel.Size = New System.Drawing.Size(15, 15)
        Cmd_ResizeDetailPanel.TabIndex = 13064
        Cmd_ResizeDetailPanel.UseVisualStyleBackColor = False
        Txt_GrandTotal.AutoSize = True
        Txt_GrandTotal.BackColor = System.Drawing.Color.DarkOrange
        Txt_GrandTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_GrandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_GrandTotal.ForeColor = System.Drawing.Color.White
        Txt_GrandTotal.Location = New System.Drawing.Point(163, 0)
        Txt_GrandTotal.Name = "Txt_GrandTotal"
        Txt_GrandTotal.Size = New System.Drawing.Size(194, 20)
        Txt_GrandTotal.TabIndex = 186
        Txt_GrandTotal.Text = "T O T A L"
        Txt_GrandTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Txt_TotalTax.AutoSize = True
        Txt_TotalTax.BackColor = System.Drawing.Color.LimeGreen
        Txt_TotalTax.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalTax.ForeColor = System.Drawing.Color.White
        Txt_TotalTax.Location = New System.Drawing.Point(163, 0)
        Txt_TotalTax.Name = "Txt_TotalTax"
        Txt_TotalTax.Size = New System.Drawing.Size(194, 25)
        Txt_TotalTax.TabIndex = 185
        Txt_TotalTax.Text = "Total Tax"
        Txt_TotalTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Txt_TotalTradeOffer.AutoSize = True
        Txt_TotalTradeOffer.BackColor = System.Drawing.Color.DarkMagenta
        Txt_TotalTradeOffer.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalTradeOffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalTradeOffer.ForeColor = System.Drawing.Color.White
        Txt_TotalTradeOffer.Location = New System.Drawing.Point(163, 0)
        Txt_TotalTradeOffer.Name = "Txt_TotalTradeOffer"
        Txt_TotalTradeOffer.Size = New System.Drawing.Size(194, 25)
        Txt_TotalTradeOffer.TabIndex = 182
        Txt_TotalTradeOffer.Text = "Total T/Off"
        Txt_TotalTradeOffer.TextAlign = System.Drawing.ContentAlignment.TopRight
        Txt_TotalDisc.AutoSize = True
        Txt_TotalDisc.BackColor = System.Drawing.Color.DarkMagenta
        Txt_TotalDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalDisc.ForeColor = System.Drawing.Color.White
        Txt_TotalDisc.Location = New System.Drawing.Point(163, 0)
        Txt_TotalDisc.Name = "Txt_TotalDisc"
        Txt_TotalDisc.Size = New System.Drawing.Size(194, 25)
        Txt_TotalDisc.TabIndex = 183
        Txt_TotalDisc.Text = "Total Disc."
        Txt_TotalDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        Txt_SubTotalBeforeTax.AutoSize = True
        Txt_SubTotalBeforeTax.BackColor = System.Drawing.Color.DarkOrange
        Txt_SubTotalBeforeTax.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_SubTotalBeforeTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_SubTotalBeforeTax.ForeColor = System.Drawing.Color.White
        Txt_SubTotalBeforeTax.Location = New System.Drawing.Point(163, 0)
        Txt_SubTotalBeforeTax.Name = "Txt_SubTotalBeforeTax"
        Txt_SubTotalBeforeTax.Size = New System.Drawing.Size(194, 25)
        Txt_SubTotalBeforeTax.TabIndex = 184
        Txt_SubTotalBeforeTax.Text = "Sub. Total"
        Txt_SubTotalBeforeTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Tb_Navigation.AllowMerge = False
        Tb_Navigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Tb_Navigation.AutoSize = False
        Tb_Navigation.CanOverflow = False
        Tb_Navigation.Dock = System.Windows.Forms.DockStyle.None
        Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Txt_StandingCount, ToolStripLabel2, Txt_StandingAt, ToolStripLabel6, Txt_TotalQtyC, ToolStripLabel4, Move_First, Move_Previous, Tb_Refresh, Move_Next, Move_Last})
        Tb_Navigation.Location = New System.Drawing.Point(0, 747)
        Tb_Navigation.Name = "Tb_Navigation"
        Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Tb_Navigation.ShowItemToolTips = False
        Tb_Navigation.Size = New System.Drawing.Size(1830, 33)
        Tb_Navigation.Stretch = True
        Tb_Navigation.TabIndex = 3
        Tb_Navigation.Text = "ToolStrip2"
        Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Txt_StandingCount.AutoSize = False
        Txt_StandingCount.Name = "Txt_StandingCount"
        Txt_StandingCount.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Txt_StandingCount.Size = New System.Drawing.Size(30, 30)
        Txt_StandingCount.Text = "0"
        ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel2.Name = "ToolStripLabel2"
        ToolStripLabel2.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        ToolStripLabel2.Size = New System.Drawing.Size(12, 30)
        ToolStripLabel2.Text = "/"
        Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Txt_StandingAt.AutoSize = False
        Txt_StandingAt.Name = "Txt_StandingAt"
        Txt_StandingAt.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Txt_StandingAt.Size = New System.Drawing.Size(30, 30)
        Txt_StandingAt.Text = "0"
        ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel6.Name = "ToolStripLabel6"
        ToolStripLabel6.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        ToolStripLabel6.Size = New System.Drawing.Size(73, 30)
        ToolStripLabel6.Text = "Standing at: "
        Txt_TotalQtyC.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Txt_TotalQtyC.AutoSize = False
        Txt_TotalQtyC.Name = "Txt_TotalQtyC"
        Txt_TotalQtyC.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Txt_TotalQtyC.Size = New System.Drawing.Size(100, 30)
        Txt_TotalQtyC.Text = "0"
        Txt_TotalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel4.Name = "ToolStripLabel4"
        ToolStripLabel4.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        ToolStripLabel4.Size = New System.Drawing.Size(60, 30)
        ToolStripLabel4.Text = "Total Qty.:"
        Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Move_First.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Move_First.ForeColor = System.Drawing.Color.White
        Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Move_First.Name = "Move_First"
        Move_First.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Move_First.Padding = New System.Windows.Forms.Padding(3)
        Move_First.Size = New System.Drawing.Size(87, 30)
        Move_First.Text = "Move Firs&t"
        Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Move_Previous.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Move_Previous.ForeColor = System.Drawing.Color.White
        Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Move_Previous.Name = "Move_Previous"
        Move_Previous.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Move_Previous.Padding = New System.Windows.Forms.Padding(3)
        Move_Previous.Size = New System.Drawing.Size(115, 30)
        Move_Previous.Text = "Move Pre&vious"
        Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_Refresh.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Tb_Refresh.ForeColor = System.Drawing.Color.White
        Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_Refresh.Name = "Tb_Refresh"
        Tb_Refresh.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Tb_Refresh.Text = "Refres&h"
        Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Move_Next.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Move_Next.ForeColor = System.Drawing.Color.White
        Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Move_Next.Name = "Move_Next"
        Move_Next.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Move_Next.Padding = New System.Windows.Forms.Padding(3)
        Move_Next.Size = New System.Drawing.Size(91, 30)
        Move_Next.Text = "Move &Next"
        Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Move_Last.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Move_Last.ForeColor = System.Drawing.Color.White
        Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Move_Last.Name = "Move_Last"
        Move_Last.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Move_Last.Size = New System.Drawing.Size(86, 30)
        Move_Last.Text = "Move &Last"
        Txt_SubTotalBeforeDisc.AutoSize = True
        Txt_SubTotalBeforeDisc.BackColor = System.Drawing.Color.LimeGreen
        Txt_SubTotalBeforeDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_SubTotalBeforeDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_SubTotalBeforeDisc.ForeColor = System.Drawing.Color.White
        Txt_SubTotalBeforeDisc.Location = New System.Drawing.Point(163, 0)
        Txt_SubTotalBeforeDisc.Name = "Txt_SubTotalBeforeDisc"
        Txt_SubTotalBeforeDisc.Size = New System.Drawing.Size(194, 25)
        Txt_SubTotalBeforeDisc.TabIndex = 190
        Txt_SubTotalBeforeDisc.Text = "Sub. Total (as per Rate)"
        Txt_SubTotalBeforeDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        Lbl_SubTotalBeforeDisc.AutoSize = True
        Lbl_SubTotalBeforeDisc.BackColor = System.Drawing.Color.SlateGray
        Lbl_SubTotalBeforeDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_SubTotalBeforeDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_SubTotalBeforeDisc.ForeColor = System.Drawing.Color.White
        Lbl_SubTotalBeforeDisc.Location = New System.Drawing.Point(3, 0)
        Lbl_SubTotalBeforeDisc.Name = "Lbl_SubTotalBeforeDisc"
        Lbl_SubTotalBeforeDisc.Size = New System.Drawing.Size(154, 25)
        Lbl_SubTotalBeforeDisc.TabIndex = 189
        Lbl_SubTotalBeforeDisc.Text = "Sub. Total (Rate)"
        Txt_TotalWeight.AutoSize = True
        Txt_TotalWeight.BackColor = System.Drawing.Color.LimeGreen
        Txt_TotalWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalWeight.ForeColor = System.Drawing.Color.White
        Txt_TotalWeight.Location = New System.Drawing.Point(163, 0)
        Txt_TotalWeight.Name = "Txt_TotalWeight"
        Txt_TotalWeight.Size = New System.Drawing.Size(194, 25)
        Txt_TotalWeight.TabIndex = 192
        Txt_TotalWeight.Text = "Weight"
        Txt_TotalWeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        Lbl_TotalWeight.BackColor = System.Drawing.Color.SlateGray
        Lbl_TotalWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalWeight.ForeColor = System.Drawing.Color.White
        Lbl_TotalWeight.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalWeight.Name = "Lbl_TotalWeight"
        Lbl_TotalWeight.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalWeight.TabIndex = 191
        Lbl_TotalWeight.Text = "Total Weight"
        Txt_FreightTotal.AutoSize = True
        Txt_FreightTotal.BackColor = System.Drawing.Color.LimeGreen
        Txt_FreightTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_FreightTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_FreightTotal.ForeColor = System.Drawing.Color.White
        Txt_FreightTotal.Location = New System.Drawing.Point(163, 0)
        Txt_FreightTotal.Name = "Txt_FreightTotal"
        Txt_FreightTotal.Size = New System.Drawing.Size(194, 25)
        Txt_FreightTotal.TabIndex = 194
        Txt_FreightTotal.Text = "FreightTotal"
        Txt_FreightTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Lbl_FreightTotal.AutoSize = True
        Lbl_FreightTotal.BackColor = System.Drawing.Color.SlateGray
        Lbl_FreightTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_FreightTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_FreightTotal.ForeColor = System.Drawing.Color.White
        Lbl_FreightTotal.Location = New System.Drawing.Point(3, 0)
        Lbl_FreightTotal.Name = "Lbl_FreightTotal"
        Lbl_FreightTotal.Size = New System.Drawing.Size(154, 25)
        Lbl_FreightTotal.TabIndex = 193
        Lbl_FreightTotal.Text = "Freight"
        Txt_TotalAfterFreight.AutoSize = True
        Txt_TotalAfterFreight.BackColor = System.Drawing.Color.DarkOrange
        Txt_TotalAfterFreight.Dock = System.Windows.Forms.DockStyle.Fill
        Txt_TotalAfterFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_TotalAfterFreight.ForeColor = System.Drawing.Color.White
        Txt_TotalAfterFreight.Location = New System.Drawing.Point(163, 0)
        Txt_TotalAfterFreight.Name = "Txt_TotalAfterFreight"
        Txt_TotalAfterFreight.Size = New System.Drawing.Size(194, 25)
        Txt_TotalAfterFreight.TabIndex = 196
        Txt_TotalAfterFreight.Text = "TotalAfterFreight"
        Txt_TotalAfterFreight.TextAlign = System.Drawing.ContentAlignment.TopRight
        Lbl_TotalAfterFreight.AutoSize = True
        Lbl_TotalAfterFreight.BackColor = System.Drawing.Color.DarkSlateGray
        Lbl_TotalAfterFreight.Dock = System.Windows.Forms.DockStyle.Fill
        Lbl_TotalAfterFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_TotalAfterFreight.ForeColor = System.Drawing.Color.White
        Lbl_TotalAfterFreight.Location = New System.Drawing.Point(3, 0)
        Lbl_TotalAfterFreight.Name = "Lbl_TotalAfterFreight"
        Lbl_TotalAfterFreight.Size = New System.Drawing.Size(154, 25)
        Lbl_TotalAfterFreight.TabIndex = 195
        Lbl_TotalAfterFreight.Text = "TOTAL"
        Lbl_PartyLedger.AutoSize = True
        Lbl_PartyLedger.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Lbl_PartyLedger.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_PartyLedger.Location = New System.Drawing.Point(3, 33)
        Lbl_PartyLedger.Name = "Lbl_PartyLedger"
        Lbl_PartyLedger.Size = New System.Drawing.Size(114, 20)
        Lbl_PartyLedger.TabIndex = 198
        Lbl_PartyLedger.Text = "Account Detail :"
        Grd_PartyLedger.AllowUserToAddRows = False
        Grd_PartyLedger.AllowUserToDeleteRows = False
        Grd_PartyLedger.AllowUserToResizeColumns = False
        Grd_PartyLedger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Grd_PartyLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Grd_PartyLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Grd_PartyLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grd_PartyLedger.GridColor = System.Drawing.Color.White
        Grd_PartyLedger.Location = New System.Drawing.Point(2, 58)
        Grd_PartyLedger.MultiSelect = False
        Grd_PartyLedger.Name = "Grd_PartyLedger"
        Grd_PartyLedger.ReadOnly = True
        Grd_PartyLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Grd_PartyLedger.Size = New System.Drawing.Size(538, 556)
        Grd_PartyLedger.TabIndex = 197
        Lbl_PartyBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Lbl_PartyBalance.Location = New System.Drawing.Point(114, 33)
        Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Lbl_PartyBalance.Size = New System.Drawing.Size(297, 20)
        Lbl_PartyBalance.TabIndex = 200
        Lbl_PartyBalance.Text = "0.00"
        Lbl_PartyBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Tab_Main.Controls.Add(Tab_Entry)
        Tab_Main.Controls.Add(Tab_TouchEntry)
        Tab_Main.Controls.Add(Tab_JournalEntry)
        Tab_Main.Controls.Add(Tab_Status)
        Tab_Main.Controls.Add(Tab_List)
        Tab_Main.Controls.Add(Tab_Setup)
        Tab_Main.Controls.Add(Tab_Options)
        Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Tab_Main.Location = New System.Drawing.Point(0, 70)
        Tab_Main.Name = "Tab_Main"
        Tab_Main.SelectedIndex = 0
        Tab_Main.Size = New System.Drawing.Size(1834, 674)
        Tab_Main.TabIndex = 201
        Tab_Entry.BackColor = System.Drawing.Color.White
        Tab_Entry.Controls.Add(Grd_Serial)
        Tab_Entry.Controls.Add(Flp_Master)
        Tab_Entry.Controls.Add(Flp_Totals)
        Tab_Entry.Controls.Add(Panel_Last3Trans)
        Tab_Entry.Controls.Add(Panel_Job)
        Tab_Entry.Controls.Add(Cmd_Qt2100Resize)
        Tab_Entry.Controls.Add(Panel_ItemComparison)
        Tab_Entry.Controls.Add(Panel1)
        Tab_Entry.Controls.Add(Panel_LinkedTrans)
        Tab_Entry.Controls.Add(Panel_PartyAging)
        Tab_Entry.Controls.Add(Panel_AssetTags)
        Tab_Entry.Controls.Add(Panel_Pics)
        Tab_Entry.Controls.Add(Cmd_ResizeTotals)
        Tab_Entry.Controls.Add(Cmd_MoveTotals)
        Tab_Entry.Controls.Add(Cmd_ResizeSettlement)
        Tab_Entry.Controls.Add(Cmd_MoveSettlement)
        Tab_Entry.Controls.Add(ULabelX1)
        Tab_Entry.Controls.Add(Cmd_ResizeFlpMaster)
        Tab_Entry.Controls.Add(Cmd_ResizeDetailPanel)
        Tab_Entry.Controls.Add(Cmd_MovePanelDetail)
        Tab_Entry.Controls.Add(Cmd_MoveFlpMaster)
        Tab_Entry.Controls.Add(Tb_Main)
        Tab_Entry.Controls.Add(Panel_Settlement)
        Tab_Entry.Controls.Add(Panel_QT2100)
        Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Tab_Entry.Name = "Tab_Entry"
        Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Tab_Entry.Size = New System.Drawing.Size(1826, 636)
        Tab_Entry.TabIndex = 0
        Tab_Entry.Text = "Entry"
        Tab_Entry.UseVisualStyleBackColor = True
        Grd_Serial.AllowUserToAddRows = False
        Grd_Serial.AllowUserToDeleteRows = False
        Grd_Serial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Grd_Serial.BackgroundColor = System.Drawing.Color.GhostWhite
        Grd_Serial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Grd_Serial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grd_Serial.Location = New System.Drawing.Point(990, 221)
        Grd_Serial.MultiSelect = False
        Grd_Serial.Name = "Grd_Serial"
        Grd_Serial.ReadOnly = True
        Grd_Serial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Grd_Serial.Size = New System.Drawing.Size(255, 194)
        Grd_Serial.TabIndex = 13084
        Grd_Serial.Visible = False
        Flp_Master.Controls.Add(Tlp_VehicleAccount)
        Flp_Master.Controls.Add(Tlp_LetterHead)
        Flp_Master.Controls.Add(Tlp_DisplayId)
        Flp_Master.Controls.Add(Tlp_Folio)
        Flp_Master.Controls.Add(Tlp_DatedSaletax)
        Flp_Master.Controls.Add(Tlp_Ref)
        Flp_Master.Controls.Add(Tlp_RefDate)
        Flp_Master.Controls.Add(Tlp_PONoDate)
        Flp_Master.Controls.Add(Tlp_DeliveryDateValidity)
        Flp_Master.Controls.Add(Tlp_Zone)
        Flp_Master.Controls.Add(Tlp_PartyFolio)
        Flp_Master.Controls.Add(Tlp_ParentSaletaxM_Id)
        Flp_Master.Controls.Add(Tlp_PartyCode)
        Flp_Master.Controls.Add(Tlp_PartyCellSearch)
        Flp_Master.Controls.Add(Tlp_PartyName)
        Flp_Master.Controls.Add(Tlp_CreditLimit)
        Flp_Master.Controls.Add(Tlp_PartyName2)
        Flp_Master.Controls.Add(Tlp_DeliveryRoute)
        Flp_Master.Controls.Add(Tlp_SubListEmp)
        Flp_Master.Controls.Add(Tlp_LastBillDetail)
        Flp_Master.Controls.Add(Tlp_PartyNameCustNameCellNumber)
        Flp_Master.Controls.Add(Tlp_PartyType)
        Flp_Master.Controls.Add(Tlp_CustJob)
        Flp_Master.Controls.Add(Tlp_ContraAcc)
        Flp_Master.Controls.Add(Tlp_Driver)
        Flp_Master.Controls.Add(Tlp_Rep)
        Flp_Master.Controls.Add(Tlp_Middleman)
        Flp_Master.Controls.Add(Tlp_Vehicle)
        Flp_Master.Controls.Add(Tlp_M_Rate)
        Flp_Master.Controls.Add(Tlp_OpenText1)
        Flp_Master.Controls.Add(Tlp_OpenText2)
        Flp_Master.Controls.Add(Tlp_OpenText3)
        Flp_Master.Controls.Add(Tlp_OpenText4)
        Flp_Master.Controls.Add(Tlp_OpenText5)
        Flp_Master.Controls.Add(Tlp_OpenText6)
        Flp_Master.Controls.Add(Tlp_OpenText7)
        Flp_Master.Controls.Add(Tlp_OpenText8)
        Flp_Master.Controls.Add(Tlp_OpenText9)
        Flp_Master.Controls.Add(Tlp_OpenText10)
        Flp_Master.Controls.Add(Tlp_Freight)
        Flp_Master.Controls.Add(Tlp_PaymentTerms)
        Flp_Master.Controls.Add(Tlp_Currency)
        Flp_Master.Controls.Add(Tlp_AgainstVoucher0)
        Flp_Master.Controls.Add(Tlp_AgainstVoucher1)
        Flp_Master.Controls.Add(Tlp_Validity)
        Flp_Master.Controls.Add(Tlp_Delivery)
        Flp_Master.Controls.Add(Tlp_Remarks)
        Flp_Master.Controls.Add(Tlp_Transporter)
        Flp_Master.Controls.Add(Tlp_CarryWala)
        Flp_Master.Controls.Add(Tlp_Rtf1)
        Flp_Master.Controls.Add(Tlp_Rtf2)
        Flp_Master.Controls.Add(Tlp_Tag)
        Flp_Master.Controls.Add(Tlp_PercentToAdd)
        Flp_Master.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Flp_Master.Location = New System.Drawing.Point(10, 65)
        Flp_Master.Name = "Flp_Master"
        Flp_Master.Size = New System.Drawing.Size(1757, 509)
        Flp_Master.TabIndex = 13066
        Tlp_VehicleAccount.AutoSize = True
        Tlp_VehicleAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_VehicleAccount.ColumnCount = 2
        Tlp_VehicleAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_VehicleAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_VehicleAccount.Controls.Add(Lbl_VehicleAccount, 0, 0)
        Tlp_VehicleAccount.Controls.Add(SlcMultiCombo_Vehicle, 1, 0)
        Tlp_VehicleAccount.Controls.Add(Txt_VehicleModel, 1, 2)
        Tlp_VehicleAccount.Controls.Add(Txt_VehicleMake, 1, 1)
        Tlp_VehicleAccount.Location = New System.Drawing.Point(0, 0)
        Tlp_VehicleAccount.Margin = New System.Windows.Forms.Padding(0)
        Tlp_VehicleAccount.Name = "Tlp_VehicleAccount"
        Tlp_VehicleAccount.RowCount = 3
        Tlp_VehicleAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_VehicleAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_VehicleAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_VehicleAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Tlp_VehicleAccount.Size = New System.Drawing.Size(386, 78)
        Tlp_VehicleAccount.TabIndex = 12
        Lbl_VehicleAccount.AutoSize = True
        Lbl_VehicleAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_VehicleAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_VehicleAccount.Location = New System.Drawing.Point(3, 0)
        Lbl_VehicleAccount.Name = "Lbl_VehicleAccount"
        Lbl_VehicleAccount.Size = New System.Drawing.Size(43, 13)
        Lbl_VehicleAccount.TabIndex = 162
        Lbl_VehicleAccount.Text = "Vehicle"
        SlcMultiCombo_Vehicle.BackColor = System.Drawing.Color.Transparent
        SlcMultiCombo_Vehicle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SlcMultiCombo_Vehicle.Location = New System.Drawing.Point(104, 3)
        SlcMultiCombo_Vehicle.MyId = ""
        SlcMultiCombo_Vehicle.MyText = ""
        SlcMultiCombo_Vehicle.Name = "SlcMultiCombo_Vehicle"
        SlcMultiCombo_Vehicle.Size = New System.Drawing.Size(277, 20)
        SlcMultiCombo_Vehicle.TabIndex = 5
        Txt_VehicleModel.BackColor = System.Drawing.Color.White
        Txt_VehicleModel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_VehicleModel.ForeColor = System.Drawing.Color.Black
        Txt_VehicleModel.Location = New System.Drawing.Point(104, 52)
        Txt_VehicleModel.Name = "Txt_VehicleModel"
        Txt_VehicleModel.Size = New System.Drawing.Size(274, 20)
        Txt_VehicleModel.TabIndex = 165
        Txt_VehicleModel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Txt_VehicleMake.BackColor = System.Drawing.Color.White
        Txt_VehicleMake.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_VehicleMake.ForeColor = System.Drawing.Color.Black
        Txt_VehicleMake.Location = New System.Drawing.Point(104, 26)
        Txt_VehicleMake.Name = "Txt_VehicleMake"
        Txt_VehicleMake.Size = New System.Drawing.Size(274, 22)
        Txt_VehicleMake.TabIndex = 166
        Txt_VehicleMake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Tlp_LetterHead.AutoSize = True
        Tlp_LetterHead.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_LetterHead.ColumnCount = 2
        Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_LetterHead.Controls.Add(Lbl_LetterHead, 0, 0)
        Tlp_LetterHead.Controls.Add(Cmb_LetterHead, 1, 0)
        Tlp_LetterHead.Location = New System.Drawing.Point(0, 78)
        Tlp_LetterHead.Margin = New System.Windows.Forms.Padding(0)
        Tlp_LetterHead.Name = "Tlp_LetterHead"
        Tlp_LetterHead.RowCount = 1
        Tlp_LetterHead.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_LetterHead.Size = New System.Drawing.Size(386, 26)
        Tlp_LetterHead.TabIndex = 10
        Tlp_DisplayId.AutoSize = True
        Tlp_DisplayId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_DisplayId.ColumnCount = 2
        Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_DisplayId.Controls.Add(Txt_DisplayId, 1, 0)
        Tlp_DisplayId.Controls.Add(Lbl_DisplayId, 0, 0)
        Tlp_DisplayId.Location = New System.Drawing.Point(0, 104)
        Tlp_DisplayId.Margin = New System.Windows.Forms.Padding(0)
        Tlp_DisplayId.Name = "Tlp_DisplayId"
        Tlp_DisplayId.RowCount = 1
        Tlp_DisplayId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_DisplayId.Size = New System.Drawing.Size(386, 26)
        Tlp_DisplayId.TabIndex = 3
        Tlp_Folio.AutoSize = True
        Tlp_Folio.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_Folio.ColumnCount = 2
        Tlp_Folio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_Folio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_Folio.Controls.Add(Txt_Folio, 1, 0)
        Tlp_Folio.Controls.Add(Lbl_Folio, 0, 0)
        Tlp_Folio.Location = New System.Drawing.Point(0, 130)
        Tlp_Folio.Margin = New System.Windows.Forms.Padding(0)
        Tlp_Folio.Name = "Tlp_Folio"
        Tlp_Folio.RowCount = 1
        Tlp_Folio.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_Folio.Size = New System.Drawing.Size(386, 26)
        Tlp_Folio.TabIndex = 4
        Txt_Folio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_Folio.Location = New System.Drawing.Point(104, 3)
        Txt_Folio.MaxLength = 249
        Txt_Folio.Name = "Txt_Folio"
        Txt_Folio.Size = New System.Drawing.Size(175, 22)
        Txt_Folio.TabIndex = 189
        Lbl_Folio.AutoSize = True
        Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Folio.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_Folio.Location = New System.Drawing.Point(3, 0)
        Lbl_Folio.Name = "Lbl_Folio"
        Lbl_Folio.Size = New System.Drawing.Size(40, 13)
        Lbl_Folio.TabIndex = 189
        Lbl_Folio.Text = "Doc. #"
        Tlp_DatedSaletax.AutoSize = True
        Tlp_DatedSaletax.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_DatedSaletax.ColumnCount = 2
        Tlp_DatedSaletax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_DatedSaletax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_DatedSaletax.Controls.Add(Dt_SaleTax, 1, 0)
        Tlp_DatedSaletax.Controls.Add(Lbl_DtSaleTax, 0, 0)
        Tlp_DatedSaletax.Location = New System.Drawing.Point(0, 156)
        Tlp_DatedSaletax.Margin = New System.Windows.Forms.Padding(0)
        Tlp_DatedSaletax.Name = "Tlp_DatedSaletax"
        Tlp_DatedSaletax.RowCount = 1
        Tlp_DatedSaletax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_DatedSaletax.Size = New System.Drawing.Size(386, 26)
        Tlp_DatedSaletax.TabIndex = 5
        Tlp_Ref.AutoSize = True
        Tlp_Ref.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_Ref.ColumnCount = 2
        Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_Ref.Controls.Add(lbl_Ref, 0, 0)
        Tlp_Ref.Controls.Add(Txt_Ref, 1, 0)
        Tlp_Ref.Location = New System.Drawing.Point(0, 182)
        Tlp_Ref.Margin = New System.Windows.Forms.Padding(0)
        Tlp_Ref.Name = "Tlp_Ref"
        Tlp_Ref.RowCount = 1
        Tlp_Ref.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_Ref.Size = New System.Drawing.Size(386, 26)
        Tlp_Ref.TabIndex = 6
        Tlp_RefDate.AutoSize = True
        Tlp_RefDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_RefDate.ColumnCount = 2
        Tlp_RefDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_RefDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_RefDate.Controls.Add(Lbl_RefDate, 0, 0)
        Tlp_RefDate.Controls.Add(Dt_RefDate, 1, 0)
        Tlp_RefDate.Location = New System.Drawing.Point(0, 208)
        Tlp_RefDate.Margin = New System.Windows.Forms.Padding(0)
        Tlp_RefDate.Name = "Tlp_RefDate"
        Tlp_RefDate.RowCount = 1
        Tlp_RefDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_RefDate.Size = New System.Drawing.Size(386, 26)
        Tlp_RefDate.TabIndex = 7
        Lbl_RefDate.AutoSize = True
        Lbl_RefDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_RefDate.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_RefDate.Location = New System.Drawing.Point(3, 0)
        Lbl_RefDate.Name = "Lbl_RefDate"
        Lbl_RefDate.Size = New System.Drawing.Size(54, 13)
        Lbl_RefDate.TabIndex = 5009
        Lbl_RefDate.Text = "Ref. Date"
        Dt_RefDate.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Dt_RefDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dt_RefDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Dt_RefDate.Location = New System.Drawing.Point(104, 3)
        Dt_RefDate.Name = "Dt_RefDate"
        Dt_RefDate.Size = New System.Drawing.Size(177, 22)
        Dt_RefDate.TabIndex = 2
        Tlp_PONoDate.AutoSize = True
        Tlp_PONoDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PONoDate.ColumnCount = 2
        Tlp_PONoDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PONoDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PONoDate.Controls.Add(Lbl_PODt, 0, 1)
        Tlp_PONoDate.Controls.Add(Lbl_PONo, 0, 0)
        Tlp_PONoDate.Controls.Add(Dt_PO, 1, 1)
        Tlp_PONoDate.Controls.Add(Txt_PO, 1, 0)
        Tlp_PONoDate.Location = New System.Drawing.Point(0, 234)
        Tlp_PONoDate.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PONoDate.Name = "Tlp_PONoDate"
        Tlp_PONoDate.RowCount = 2
        Tlp_PONoDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PONoDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PONoDate.Size = New System.Drawing.Size(386, 52)
        Tlp_PONoDate.TabIndex = 8
        Lbl_PODt.AutoSize = True
        Lbl_PODt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PODt.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_PODt.Location = New System.Drawing.Point(3, 26)
        Lbl_PODt.Name = "Lbl_PODt"
        Lbl_PODt.Size = New System.Drawing.Size(49, 13)
        Lbl_PODt.TabIndex = 168
        Lbl_PODt.Text = "PO Date"
        Lbl_PONo.AutoSize = True
        Lbl_PONo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PONo.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_PONo.Location = New System.Drawing.Point(3, 0)
        Lbl_PONo.Name = "Lbl_PONo"
        Lbl_PONo.Size = New System.Drawing.Size(40, 13)
        Lbl_PONo.TabIndex = 164
        Lbl_PONo.Text = "PO No"
        Dt_PO.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Dt_PO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dt_PO.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Dt_PO.Location = New System.Drawing.Point(104, 29)
        Dt_PO.Name = "Dt_PO"
        Dt_PO.Size = New System.Drawing.Size(177, 22)
        Dt_PO.TabIndex = 0
        Txt_PO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_PO.ForeColor = System.Drawing.Color.MidnightBlue
        Txt_PO.Location = New System.Drawing.Point(104, 3)
        Txt_PO.Name = "Txt_PO"
        Txt_PO.Size = New System.Drawing.Size(175, 20)
        Txt_PO.TabIndex = 167
        Tlp_DeliveryDateValidity.AutoSize = True
        Tlp_DeliveryDateValidity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_DeliveryDateValidity.ColumnCount = 2
        Tlp_DeliveryDateValidity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_DeliveryDateValidity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_DeliveryDateValidity.Controls.Add(Label51, 0, 1)
        Tlp_DeliveryDateValidity.Controls.Add(Dt_Delivery, 1, 0)
        Tlp_DeliveryDateValidity.Controls.Add(Label50, 0, 0)
        Tlp_DeliveryDateValidity.Controls.Add(Txt_DeliveryValidity, 1, 1)
        Tlp_DeliveryDateValidity.Location = New System.Drawing.Point(0, 286)
        Tlp_DeliveryDateValidity.Margin = New System.Windows.Forms.Padding(0)
        Tlp_DeliveryDateValidity.Name = "Tlp_DeliveryDateValidity"
        Tlp_DeliveryDateValidity.RowCount = 2
        Tlp_DeliveryDateValidity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
    End Sub
End Class
