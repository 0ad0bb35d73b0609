Partial Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Customers3))
        '
        'Lbl_FamilyMembers
        '
        Me.Lbl_FamilyMembers.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_FamilyMembers.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_FamilyMembers.Location = New System.Drawing.Point(10, 32)
        Me.Lbl_FamilyMembers.Name = "Lbl_FamilyMembers"
        Me.Lbl_FamilyMembers.Size = New System.Drawing.Size(295, 22)
        Me.Lbl_FamilyMembers.TabIndex = 5005
        Me.Lbl_FamilyMembers.Text = "Family Members"
        Me.Lbl_FamilyMembers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_PriceList
        '
        Me.Tab_PriceList.Controls.Add(Me.Panel_PriceList)
        Me.Tab_PriceList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_PriceList.Name = "Tab_PriceList"
        Me.Tab_PriceList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_PriceList.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_PriceList.TabIndex = 4
        Me.Tab_PriceList.Text = "Price List"
        Me.Tab_PriceList.UseVisualStyleBackColor = True
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.BackColor = System.Drawing.Color.White
        Me.Tab_mainStatus.Controls.Add(Me.Lbl_PartyNameAddressStatus)
        Me.Tab_mainStatus.Controls.Add(Me.Panel2)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_mainStatus.TabIndex = 3
        Me.Tab_mainStatus.Text = "Status"
        Me.Tab_mainStatus.UseVisualStyleBackColor = True
        '
        'Lbl_PartyNameAddressStatus
        '
        Me.Lbl_PartyNameAddressStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressStatus.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressStatus.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressStatus.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_PartyNameAddressStatus.Name = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.Size = New System.Drawing.Size(1802, 20)
        Me.Lbl_PartyNameAddressStatus.TabIndex = 5002
        Me.Lbl_PartyNameAddressStatus.Text = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.Panel2.Controls.Add(Me.Lbl_PartyBalance)
        Me.Panel2.Controls.Add(Me.Cmd_ShowPartyHistory)
        Me.Panel2.Controls.Add(Me.Lbl_PartyHistory)
        Me.Panel2.Controls.Add(Me.Grd_PartyHistory)
        Me.Panel2.Location = New System.Drawing.Point(7, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1801, 634)
        Me.Panel2.TabIndex = 0
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(1771, 4)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_PrintPartyLedger.TabIndex = 208
        Me.Cmd_PrintPartyLedger.Text = "P"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(217, 10)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_PartyBalance.TabIndex = 207
        Me.Lbl_PartyBalance.Text = "0.00"
        '
        'Cmd_ShowPartyHistory
        '
        Me.Cmd_ShowPartyHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyHistory.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyHistory.Location = New System.Drawing.Point(1740, 4)
        Me.Cmd_ShowPartyHistory.Name = "Cmd_ShowPartyHistory"
        Me.Cmd_ShowPartyHistory.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_ShowPartyHistory.TabIndex = 0
        Me.Cmd_ShowPartyHistory.Text = "?"
        Me.Cmd_ShowPartyHistory.UseVisualStyleBackColor = False
        '
        'Lbl_PartyHistory
        '
        Me.Lbl_PartyHistory.AutoSize = True
        Me.Lbl_PartyHistory.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyHistory.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PartyHistory.Location = New System.Drawing.Point(3, 10)
        Me.Lbl_PartyHistory.Name = "Lbl_PartyHistory"
        Me.Lbl_PartyHistory.Size = New System.Drawing.Size(128, 20)
        Me.Lbl_PartyHistory.TabIndex = 205
        Me.Lbl_PartyHistory.Text = "History && Balance"
        '
        'Grd_PartyHistory
        '
        Me.Grd_PartyHistory.AllowUserToAddRows = False
        Me.Grd_PartyHistory.AllowUserToDeleteRows = False
        Me.Grd_PartyHistory.AllowUserToResizeColumns = False
        Me.Grd_PartyHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyHistory.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyHistory.GridColor = System.Drawing.Color.White
        Me.Grd_PartyHistory.Location = New System.Drawing.Point(3, 35)
        Me.Grd_PartyHistory.MultiSelect = False
        Me.Grd_PartyHistory.Name = "Grd_PartyHistory"
        Me.Grd_PartyHistory.ReadOnly = True
        Me.Grd_PartyHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyHistory.Size = New System.Drawing.Size(1795, 596)
        Me.Grd_PartyHistory.TabIndex = 204
        '
        'Tab_Subscription
        '
        Me.Tab_Subscription.BackColor = System.Drawing.Color.White
        Me.Tab_Subscription.Controls.Add(Me.Lbl_PartyNameAddressSubscription)
        Me.Tab_Subscription.Controls.Add(Me.Tb_Subscription)
        Me.Tab_Subscription.Controls.Add(Me.Grd_Subscription)
        Me.Tab_Subscription.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Subscription.Name = "Tab_Subscription"
        Me.Tab_Subscription.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Subscription.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_Subscription.TabIndex = 5
        Me.Tab_Subscription.Text = "Subscription"
        Me.Tab_Subscription.UseVisualStyleBackColor = True
        '
        'Lbl_PartyNameAddressSubscription
        '
        Me.Lbl_PartyNameAddressSubscription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressSubscription.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressSubscription.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressSubscription.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressSubscription.Location = New System.Drawing.Point(11, 6)
        Me.Lbl_PartyNameAddressSubscription.Name = "Lbl_PartyNameAddressSubscription"
        Me.Lbl_PartyNameAddressSubscription.Size = New System.Drawing.Size(1238, 20)
        Me.Lbl_PartyNameAddressSubscription.TabIndex = 5002
        Me.Lbl_PartyNameAddressSubscription.Text = "Lbl_PartyNameAddressSubscription"
        Me.Lbl_PartyNameAddressSubscription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_Subscription
        '
        Me.Tb_Subscription.BackColor = System.Drawing.Color.Transparent
        Me.Tb_Subscription.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Subscription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Subscription.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Subscription.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_SubscriptionAdd, Me.Tb_SubscriptionDelete, Me.Tb_SubscriptionEdit})
        Me.Tb_Subscription.Location = New System.Drawing.Point(11, 27)
        Me.Tb_Subscription.Name = "Tb_Subscription"
        Me.Tb_Subscription.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Subscription.TabIndex = 19
        Me.Tb_Subscription.Text = "ToolStrip3"
        '
        'Tb_SubscriptionAdd
        '
        Me.Tb_SubscriptionAdd.BackColor = System.Drawing.Color.Orange
        Me.Tb_SubscriptionAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SubscriptionAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_SubscriptionAdd.Image = CType(resources.GetObject("Tb_SubscriptionAdd.Image"), System.Drawing.Image)
        Me.Tb_SubscriptionAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SubscriptionAdd.Name = "Tb_SubscriptionAdd"
        Me.Tb_SubscriptionAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SubscriptionAdd.Text = "&Add"
        '
        'Tb_SubscriptionDelete
        '
        Me.Tb_SubscriptionDelete.BackColor = System.Drawing.Color.Orange
        Me.Tb_SubscriptionDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SubscriptionDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_SubscriptionDelete.Image = CType(resources.GetObject("Tb_SubscriptionDelete.Image"), System.Drawing.Image)
        Me.Tb_SubscriptionDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SubscriptionDelete.Name = "Tb_SubscriptionDelete"
        Me.Tb_SubscriptionDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_SubscriptionDelete.Text = "&Delete"
        '
        'Tb_SubscriptionEdit
        '
        Me.Tb_SubscriptionEdit.BackColor = System.Drawing.Color.Orange
        Me.Tb_SubscriptionEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SubscriptionEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_SubscriptionEdit.Image = CType(resources.GetObject("Tb_SubscriptionEdit.Image"), System.Drawing.Image)
        Me.Tb_SubscriptionEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SubscriptionEdit.Name = "Tb_SubscriptionEdit"
        Me.Tb_SubscriptionEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SubscriptionEdit.Text = "&Edit"
        '
        'Grd_Subscription
        '
        Me.Grd_Subscription.AllowUserToAddRows = False
        Me.Grd_Subscription.AllowUserToDeleteRows = False
        Me.Grd_Subscription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Subscription.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Subscription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Subscription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Subscription.Location = New System.Drawing.Point(9, 55)
        Me.Grd_Subscription.MultiSelect = False
        Me.Grd_Subscription.Name = "Grd_Subscription"
        Me.Grd_Subscription.ReadOnly = True
        Me.Grd_Subscription.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Subscription.Size = New System.Drawing.Size(1243, 586)
        Me.Grd_Subscription.TabIndex = 18
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.Panel_SMS)
        Me.Tab_mainList.Controls.Add(Me.Panel_ShipmentChgApply)
        Me.Tab_mainList.Controls.Add(Me.TableLayoutPanel1)
        Me.Tab_mainList.Controls.Add(Me.tb_ResultActions)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Panel_SMS
        '
        Me.Panel_SMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_SMS.Controls.Add(Me.Txt_SMS)
        Me.Panel_SMS.Controls.Add(Me.Label33)
        Me.Panel_SMS.Controls.Add(Me.Tb_PanelFind)
        Me.Panel_SMS.Location = New System.Drawing.Point(9, 367)
        Me.Panel_SMS.Name = "Panel_SMS"
        Me.Panel_SMS.Size = New System.Drawing.Size(302, 113)
        Me.Panel_SMS.TabIndex = 233
        Me.Panel_SMS.Visible = False
        '
        'Txt_SMS
        '
        Me.Txt_SMS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SMS.Location = New System.Drawing.Point(3, 23)
        Me.Txt_SMS.Multiline = True
        Me.Txt_SMS.Name = "Txt_SMS"
        Me.Txt_SMS.Size = New System.Drawing.Size(292, 58)
        Me.Txt_SMS.TabIndex = 197
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(0, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(302, 20)
        Me.Label33.TabIndex = 193
        Me.Label33.Text = "SMS"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_PanelFind
        '
        Me.Tb_PanelFind.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_PanelFind.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_PanelFind.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_SmsCancel, Me.Tb_SmsOk})
        Me.Tb_PanelFind.Location = New System.Drawing.Point(0, 84)
        Me.Tb_PanelFind.Name = "Tb_PanelFind"
        Me.Tb_PanelFind.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_PanelFind.Size = New System.Drawing.Size(300, 27)
        Me.Tb_PanelFind.TabIndex = 189
        Me.Tb_PanelFind.Text = "ToolStrip2"
        '
        'Tb_SmsCancel
        '
        Me.Tb_SmsCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_SmsCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_SmsCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SmsCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SmsCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_SmsCancel.Image = CType(resources.GetObject("Tb_SmsCancel.Image"), System.Drawing.Image)
        Me.Tb_SmsCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SmsCancel.Name = "Tb_SmsCancel"
        Me.Tb_SmsCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_SmsCancel.Text = "Cance&l"
        '
        'Tb_SmsOk
        '
        Me.Tb_SmsOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_SmsOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_SmsOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SmsOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SmsOk.ForeColor = System.Drawing.Color.White
        Me.Tb_SmsOk.Image = CType(resources.GetObject("Tb_SmsOk.Image"), System.Drawing.Image)
        Me.Tb_SmsOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SmsOk.Name = "Tb_SmsOk"
        Me.Tb_SmsOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_SmsOk.Text = "&Ok"
        '
        'Panel_ShipmentChgApply
        '
        Me.Panel_ShipmentChgApply.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ShipmentChgApply.Controls.Add(Me.SlcMultiCombo_ShipmentSourceShipper)
        Me.Panel_ShipmentChgApply.Controls.Add(Me.Label22)
        Me.Panel_ShipmentChgApply.Controls.Add(Me.Tb_PanelShipmentOKCancel)
        Me.Panel_ShipmentChgApply.Location = New System.Drawing.Point(11, 486)
        Me.Panel_ShipmentChgApply.Name = "Panel_ShipmentChgApply"
        Me.Panel_ShipmentChgApply.Size = New System.Drawing.Size(302, 113)
        Me.Panel_ShipmentChgApply.TabIndex = 239
        Me.Panel_ShipmentChgApply.Visible = False
        '
        'SlcMultiCombo_ShipmentSourceShipper
        '
        Me.SlcMultiCombo_ShipmentSourceShipper.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ShipmentSourceShipper.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ShipmentSourceShipper.Location = New System.Drawing.Point(10, 35)
        Me.SlcMultiCombo_ShipmentSourceShipper.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ShipmentSourceShipper.MyId = ""
        Me.SlcMultiCombo_ShipmentSourceShipper.MyText = ""
        Me.SlcMultiCombo_ShipmentSourceShipper.Name = "SlcMultiCombo_ShipmentSourceShipper"
        Me.SlcMultiCombo_ShipmentSourceShipper.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ShipmentSourceShipper.TabIndex = 194
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(302, 20)
        Me.Label22.TabIndex = 193
        Me.Label22.Text = "Select Source Shipper"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_PanelShipmentOKCancel
        '
        Me.Tb_PanelShipmentOKCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_PanelShipmentOKCancel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_PanelShipmentOKCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_PanelShipmentCancel, Me.Tb_PanelShipmentOK})
        Me.Tb_PanelShipmentOKCancel.Location = New System.Drawing.Point(0, 84)
        Me.Tb_PanelShipmentOKCancel.Name = "Tb_PanelShipmentOKCancel"
        Me.Tb_PanelShipmentOKCancel.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_PanelShipmentOKCancel.Size = New System.Drawing.Size(300, 27)
        Me.Tb_PanelShipmentOKCancel.TabIndex = 189
        Me.Tb_PanelShipmentOKCancel.Text = "ToolStrip2"
        '
        'Tb_PanelShipmentCancel
        '
        Me.Tb_PanelShipmentCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_PanelShipmentCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_PanelShipmentCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PanelShipmentCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_PanelShipmentCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_PanelShipmentCancel.Image = CType(resources.GetObject("Tb_PanelShipmentCancel.Image"), System.Drawing.Image)
        Me.Tb_PanelShipmentCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PanelShipmentCancel.Name = "Tb_PanelShipmentCancel"
        Me.Tb_PanelShipmentCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_PanelShipmentCancel.Text = "Cance&l"
        '
        'Tb_PanelShipmentOK
        '
        Me.Tb_PanelShipmentOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_PanelShipmentOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_PanelShipmentOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PanelShipmentOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_PanelShipmentOK.ForeColor = System.Drawing.Color.White
        Me.Tb_PanelShipmentOK.Image = CType(resources.GetObject("Tb_PanelShipmentOK.Image"), System.Drawing.Image)
        Me.Tb_PanelShipmentOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PanelShipmentOK.Name = "Tb_PanelShipmentOK"
        Me.Tb_PanelShipmentOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_PanelShipmentOK.Text = "&Ok"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(388, 355)
        Me.TableLayoutPanel1.TabIndex = 238
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Lbl_FolioFind)
        Me.Panel5.Controls.Add(Me.Lbl_cellNoFind)
        Me.Panel5.Controls.Add(Me.Lbl_AddressFind)
        Me.Panel5.Controls.Add(Me.Txt_FolioFind)
        Me.Panel5.Controls.Add(Me.Txt_cellNoFind)
        Me.Panel5.Controls.Add(Me.Txt_AddressFind)
        Me.Panel5.Controls.Add(Me.Txt_PhoneNoFind)
        Me.Panel5.Controls.Add(Me.Lbl_PhoneNoFind)
        Me.Panel5.Location = New System.Drawing.Point(3, 127)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(382, 118)
        Me.Panel5.TabIndex = 240
        '
        'Lbl_FolioFind
        '
        Me.Lbl_FolioFind.AutoSize = True
        Me.Lbl_FolioFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FolioFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_FolioFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_FolioFind.Location = New System.Drawing.Point(4, 59)
        Me.Lbl_FolioFind.Name = "Lbl_FolioFind"
        Me.Lbl_FolioFind.Size = New System.Drawing.Size(42, 20)
        Me.Lbl_FolioFind.TabIndex = 237
        Me.Lbl_FolioFind.Text = "Folio"
        '
        'Lbl_cellNoFind
        '
        Me.Lbl_cellNoFind.AutoSize = True
        Me.Lbl_cellNoFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_cellNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_cellNoFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_cellNoFind.Location = New System.Drawing.Point(3, 7)
        Me.Lbl_cellNoFind.Name = "Lbl_cellNoFind"
        Me.Lbl_cellNoFind.Size = New System.Drawing.Size(47, 20)
        Me.Lbl_cellNoFind.TabIndex = 226
        Me.Lbl_cellNoFind.Text = "Cell #"
        '
        'Lbl_AddressFind
        '
        Me.Lbl_AddressFind.AutoSize = True
        Me.Lbl_AddressFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_AddressFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_AddressFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_AddressFind.Location = New System.Drawing.Point(4, 87)
        Me.Lbl_AddressFind.Name = "Lbl_AddressFind"
        Me.Lbl_AddressFind.Size = New System.Drawing.Size(62, 20)
        Me.Lbl_AddressFind.TabIndex = 229
        Me.Lbl_AddressFind.Text = "Address"
        '
        'Txt_FolioFind
        '
        Me.Txt_FolioFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_FolioFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_FolioFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_FolioFind.Location = New System.Drawing.Point(84, 59)
        Me.Txt_FolioFind.Name = "Txt_FolioFind"
        Me.Txt_FolioFind.ShortcutsEnabled = False
        Me.Txt_FolioFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_FolioFind.TabIndex = 3
        '
        'Txt_cellNoFind
        '
        Me.Txt_cellNoFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_cellNoFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_cellNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_cellNoFind.Location = New System.Drawing.Point(84, 3)
        Me.Txt_cellNoFind.Name = "Txt_cellNoFind"
        Me.Txt_cellNoFind.ShortcutsEnabled = False
        Me.Txt_cellNoFind.Size = New System.Drawing.Size(175, 27)
        Me.Txt_cellNoFind.TabIndex = 1
        '
        'Txt_AddressFind
        '
        Me.Txt_AddressFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_AddressFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_AddressFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_AddressFind.Location = New System.Drawing.Point(84, 87)
        Me.Txt_AddressFind.Name = "Txt_AddressFind"
        Me.Txt_AddressFind.ShortcutsEnabled = False
        Me.Txt_AddressFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_AddressFind.TabIndex = 4
        '
        'Txt_PhoneNoFind
        '
        Me.Txt_PhoneNoFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_PhoneNoFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_PhoneNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_PhoneNoFind.Location = New System.Drawing.Point(84, 31)
        Me.Txt_PhoneNoFind.Name = "Txt_PhoneNoFind"
        Me.Txt_PhoneNoFind.ShortcutsEnabled = False
        Me.Txt_PhoneNoFind.Size = New System.Drawing.Size(175, 27)
        Me.Txt_PhoneNoFind.TabIndex = 2
        '
        'Lbl_PhoneNoFind
        '
        Me.Lbl_PhoneNoFind.AutoSize = True
        Me.Lbl_PhoneNoFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PhoneNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PhoneNoFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PhoneNoFind.Location = New System.Drawing.Point(3, 34)
        Me.Lbl_PhoneNoFind.Name = "Lbl_PhoneNoFind"
        Me.Lbl_PhoneNoFind.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_PhoneNoFind.TabIndex = 227
        Me.Lbl_PhoneNoFind.Text = "Phone #"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Lbl_NTNFind)
        Me.Panel3.Controls.Add(Me.Txt_NTNFind)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Lbl_SecondNameFind)
        Me.Panel3.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Panel3.Controls.Add(Me.Txt_SecondNameFind)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Txt_Name)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(382, 118)
        Me.Panel3.TabIndex = 239
        '
        'Lbl_NTNFind
        '
        Me.Lbl_NTNFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_NTNFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_NTNFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_NTNFind.Location = New System.Drawing.Point(3, 91)
        Me.Lbl_NTNFind.Name = "Lbl_NTNFind"
        Me.Lbl_NTNFind.Size = New System.Drawing.Size(72, 20)
        Me.Lbl_NTNFind.TabIndex = 226
        Me.Lbl_NTNFind.Text = "NTN"
        '
        'Txt_NTNFind
        '
        Me.Txt_NTNFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_NTNFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_NTNFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_NTNFind.Location = New System.Drawing.Point(73, 87)
        Me.Txt_NTNFind.Name = "Txt_NTNFind"
        Me.Txt_NTNFind.ShortcutsEnabled = False
        Me.Txt_NTNFind.Size = New System.Drawing.Size(175, 27)
        Me.Txt_NTNFind.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "From #"
        '
        'Lbl_SecondNameFind
        '
        Me.Lbl_SecondNameFind.AutoSize = True
        Me.Lbl_SecondNameFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SecondNameFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_SecondNameFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_SecondNameFind.Location = New System.Drawing.Point(3, 59)
        Me.Lbl_SecondNameFind.Name = "Lbl_SecondNameFind"
        Me.Lbl_SecondNameFind.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_SecondNameFind.TabIndex = 228
        Me.Lbl_SecondNameFind.Text = "S/Name"
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(73, 3)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.ShortcutsEnabled = False
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_VoucherIdFrom.TabIndex = 0
        '
        'Txt_SecondNameFind
        '
        Me.Txt_SecondNameFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_SecondNameFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_SecondNameFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_SecondNameFind.Location = New System.Drawing.Point(73, 59)
        Me.Txt_SecondNameFind.Name = "Txt_SecondNameFind"
        Me.Txt_SecondNameFind.ShortcutsEnabled = False
        Me.Txt_SecondNameFind.Size = New System.Drawing.Size(302, 27)
        Me.Txt_SecondNameFind.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label13.Location = New System.Drawing.Point(218, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "To #"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(264, 3)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.ShortcutsEnabled = False
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_VoucherIdTo.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(3, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 20)
        Me.Label6.TabIndex = 228
        Me.Label6.Text = "Name"
        '
        'Txt_Name
        '
        Me.Txt_Name.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Name.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_Name.Location = New System.Drawing.Point(73, 31)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.ShortcutsEnabled = False
        Me.Txt_Name.Size = New System.Drawing.Size(302, 27)
        Me.Txt_Name.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Cmd_ShowResults)
        Me.Panel4.Controls.Add(Me.Lbl_ZoneFind)
        Me.Panel4.Controls.Add(Me.Lbl_LetterHeadFind)
        Me.Panel4.Controls.Add(Me.Chk_ZoneFind)
        Me.Panel4.Controls.Add(Me.SlcMultiCombo_ZoneFind)
        Me.Panel4.Controls.Add(Me.Cmb_LetterHeadFind)
        Me.Panel4.Location = New System.Drawing.Point(3, 251)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(365, 101)
        Me.Panel4.TabIndex = 239
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(235, 62)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 0
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Lbl_ZoneFind
        '
        Me.Lbl_ZoneFind.AutoSize = True
        Me.Lbl_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_ZoneFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_ZoneFind.Location = New System.Drawing.Point(3, 5)
        Me.Lbl_ZoneFind.Name = "Lbl_ZoneFind"
        Me.Lbl_ZoneFind.Size = New System.Drawing.Size(43, 20)
        Me.Lbl_ZoneFind.TabIndex = 231
        Me.Lbl_ZoneFind.Text = "Zone"
        '
        'Lbl_LetterHeadFind
        '
        Me.Lbl_LetterHeadFind.AutoSize = True
        Me.Lbl_LetterHeadFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_LetterHeadFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_LetterHeadFind.Location = New System.Drawing.Point(3, 31)
        Me.Lbl_LetterHeadFind.Name = "Lbl_LetterHeadFind"
        Me.Lbl_LetterHeadFind.Size = New System.Drawing.Size(45, 20)
        Me.Lbl_LetterHeadFind.TabIndex = 235
        Me.Lbl_LetterHeadFind.Text = "Head"
        '
        'Chk_ZoneFind
        '
        Me.Chk_ZoneFind.AutoSize = True
        Me.Chk_ZoneFind.Checked = True
        Me.Chk_ZoneFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_ZoneFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ZoneFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ZoneFind.Location = New System.Drawing.Point(63, 7)
        Me.Chk_ZoneFind.Name = "Chk_ZoneFind"
        Me.Chk_ZoneFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_ZoneFind.TabIndex = 1
        Me.Chk_ZoneFind.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_ZoneFind
        '
        Me.SlcMultiCombo_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ZoneFind.Location = New System.Drawing.Point(79, 7)
        Me.SlcMultiCombo_ZoneFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ZoneFind.MyId = ""
        Me.SlcMultiCombo_ZoneFind.MyText = ""
        Me.SlcMultiCombo_ZoneFind.Name = "SlcMultiCombo_ZoneFind"
        Me.SlcMultiCombo_ZoneFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ZoneFind.TabIndex = 2
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(79, 31)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(280, 25)
        Me.Cmb_LetterHeadFind.TabIndex = 10
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.Tb_ActionSelectInverse, Me.Tb_ActionDeleteSelected, Me.Tb_ActionSMS, Me.Tb_ActionApplyShipmentCharges, Me.ToolStripSeparator4, Me.TbActionActivate, Me.TbActionDeActivate, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.ToolStripSeparator5, Me.Txt_StandingCount, Me.ToolStripLabel3, Me.Txt_StandingAt, Me.ToolStripLabel1})
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 852)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1913, 25)
        Me.tb_ResultActions.TabIndex = 232
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll
        '
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll.Text = "Select &All"
        '
        'Tb_ActionSelectNone
        '
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone.Text = "Select N&one"
        '
        'Tb_ActionSelectInverse
        '
        Me.Tb_ActionSelectInverse.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectInverse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectInverse.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectInverse.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectInverse.Image = CType(resources.GetObject("Tb_ActionSelectInverse.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectInverse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectInverse.Name = "Tb_ActionSelectInverse"
        Me.Tb_ActionSelectInverse.Size = New System.Drawing.Size(80, 22)
        Me.Tb_ActionSelectInverse.Text = "Select &Inverse"
        '
        'Tb_ActionDeleteSelected
        '
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(44, 22)
        Me.Tb_ActionDeleteSelected.Text = "Delete"
        '
        'Tb_ActionSMS
        '
        Me.Tb_ActionSMS.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionSMS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSMS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSMS.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSMS.Image = CType(resources.GetObject("Tb_ActionSMS.Image"), System.Drawing.Image)
        Me.Tb_ActionSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSMS.Name = "Tb_ActionSMS"
        Me.Tb_ActionSMS.Size = New System.Drawing.Size(33, 22)
        Me.Tb_ActionSMS.Text = "SMS"
        '
        'Tb_ActionApplyShipmentCharges
        '
        Me.Tb_ActionApplyShipmentCharges.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ActionApplyShipmentCharges.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionApplyShipmentCharges.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionApplyShipmentCharges.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionApplyShipmentCharges.Image = CType(resources.GetObject("Tb_ActionApplyShipmentCharges.Image"), System.Drawing.Image)
        Me.Tb_ActionApplyShipmentCharges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionApplyShipmentCharges.Name = "Tb_ActionApplyShipmentCharges"
        Me.Tb_ActionApplyShipmentCharges.Size = New System.Drawing.Size(140, 22)
        Me.Tb_ActionApplyShipmentCharges.Text = "Apply Shipment Charges"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TbActionActivate
        '
        Me.TbActionActivate.BackColor = System.Drawing.Color.Navy
        Me.TbActionActivate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TbActionActivate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbActionActivate.ForeColor = System.Drawing.Color.White
        Me.TbActionActivate.Image = CType(resources.GetObject("TbActionActivate.Image"), System.Drawing.Image)
        Me.TbActionActivate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbActionActivate.Name = "TbActionActivate"
        Me.TbActionActivate.Size = New System.Drawing.Size(51, 22)
        Me.TbActionActivate.Text = "Activate"
        Me.TbActionActivate.Visible = False
        '
        'TbActionDeActivate
        '
        Me.TbActionDeActivate.BackColor = System.Drawing.Color.Navy
        Me.TbActionDeActivate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TbActionDeActivate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbActionDeActivate.ForeColor = System.Drawing.Color.White
        Me.TbActionDeActivate.Image = CType(resources.GetObject("TbActionDeActivate.Image"), System.Drawing.Image)
        Me.TbActionDeActivate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbActionDeActivate.Name = "TbActionDeActivate"
        Me.TbActionDeActivate.Size = New System.Drawing.Size(69, 22)
        Me.TbActionDeActivate.Text = "De-Activate"
        Me.TbActionDeActivate.Visible = False
        '
        'Tb_StatusTotalCount
        '
        Me.Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusTotalCount.Image = CType(resources.GetObject("Tb_StatusTotalCount.Image"), System.Drawing.Image)
        Me.Tb_StatusTotalCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusTotalCount.Name = "Tb_StatusTotalCount"
        Me.Tb_StatusTotalCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusTotalCount.Text = "0"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel6.Image = CType(resources.GetObject("ToolStripLabel6.Image"), System.Drawing.Image)
        Me.ToolStripLabel6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel6.Text = "of"
        '
        'Tb_StatusSelectedCount
        '
        Me.Tb_StatusSelectedCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelectedCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusSelectedCount.Text = "0"
    End Sub
End Class
