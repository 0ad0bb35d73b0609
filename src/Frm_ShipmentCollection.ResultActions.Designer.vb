Partial Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ShipmentCollection))
        Me.Panel_DeliveryStatus.Controls.Add(Me.Lbl_DeliveryStatus)
        Me.Panel_DeliveryStatus.Controls.Add(Me.Tb_ChangeDeliveryStatus)
        Me.Panel_DeliveryStatus.Location = New System.Drawing.Point(594, 307)
        Me.Panel_DeliveryStatus.Name = "Panel_DeliveryStatus"
        Me.Panel_DeliveryStatus.Size = New System.Drawing.Size(301, 88)
        Me.Panel_DeliveryStatus.TabIndex = 239
        Me.Panel_DeliveryStatus.Visible = False
        '
        'Cmb_ChangeDeliveryStatus
        '
        Me.Cmb_ChangeDeliveryStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ChangeDeliveryStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChangeDeliveryStatus.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_ChangeDeliveryStatus.FormattingEnabled = True
        Me.Cmb_ChangeDeliveryStatus.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Cmb_ChangeDeliveryStatus.Location = New System.Drawing.Point(6, 27)
        Me.Cmb_ChangeDeliveryStatus.Name = "Cmb_ChangeDeliveryStatus"
        Me.Cmb_ChangeDeliveryStatus.Size = New System.Drawing.Size(288, 23)
        Me.Cmb_ChangeDeliveryStatus.TabIndex = 194
        '
        'Lbl_DeliveryStatus
        '
        Me.Lbl_DeliveryStatus.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_DeliveryStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DeliveryStatus.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_DeliveryStatus.Location = New System.Drawing.Point(-1, 0)
        Me.Lbl_DeliveryStatus.Name = "Lbl_DeliveryStatus"
        Me.Lbl_DeliveryStatus.Size = New System.Drawing.Size(301, 20)
        Me.Lbl_DeliveryStatus.TabIndex = 193
        Me.Lbl_DeliveryStatus.Text = "Select New"
        Me.Lbl_DeliveryStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_ChangeDeliveryStatus
        '
        Me.Tb_ChangeDeliveryStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ChangeDeliveryStatus.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ChangeDeliveryStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ChangeDeliveryStatusCancel, Me.Tb_ChangeDeliveryStatusOK})
        Me.Tb_ChangeDeliveryStatus.Location = New System.Drawing.Point(0, 59)
        Me.Tb_ChangeDeliveryStatus.Name = "Tb_ChangeDeliveryStatus"
        Me.Tb_ChangeDeliveryStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ChangeDeliveryStatus.Size = New System.Drawing.Size(299, 27)
        Me.Tb_ChangeDeliveryStatus.TabIndex = 189
        Me.Tb_ChangeDeliveryStatus.Text = "ToolStrip2"
        '
        'Tb_ChangeDeliveryStatusCancel
        '
        Me.Tb_ChangeDeliveryStatusCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeDeliveryStatusCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ChangeDeliveryStatusCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeDeliveryStatusCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeDeliveryStatusCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeDeliveryStatusCancel.Image = CType(resources.GetObject("Tb_ChangeDeliveryStatusCancel.Image"), System.Drawing.Image)
        Me.Tb_ChangeDeliveryStatusCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeDeliveryStatusCancel.Name = "Tb_ChangeDeliveryStatusCancel"
        Me.Tb_ChangeDeliveryStatusCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ChangeDeliveryStatusCancel.Text = "Cance&l"
        '
        'Tb_ChangeDeliveryStatusOK
        '
        Me.Tb_ChangeDeliveryStatusOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeDeliveryStatusOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ChangeDeliveryStatusOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeDeliveryStatusOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeDeliveryStatusOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeDeliveryStatusOK.Image = CType(resources.GetObject("Tb_ChangeDeliveryStatusOK.Image"), System.Drawing.Image)
        Me.Tb_ChangeDeliveryStatusOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeDeliveryStatusOK.Name = "Tb_ChangeDeliveryStatusOK"
        Me.Tb_ChangeDeliveryStatusOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ChangeDeliveryStatusOK.Text = "&Ok"
        '
        'Panel_ShipmentType
        '
        Me.Panel_ShipmentType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ShipmentType.Controls.Add(Me.Cmb_ChangeShipmentType)
        Me.Panel_ShipmentType.Controls.Add(Me.Lbl_ChangeShipmentType)
        Me.Panel_ShipmentType.Controls.Add(Me.Tb_ChangeShipmentType)
        Me.Panel_ShipmentType.Location = New System.Drawing.Point(600, 213)
        Me.Panel_ShipmentType.Name = "Panel_ShipmentType"
        Me.Panel_ShipmentType.Size = New System.Drawing.Size(301, 88)
        Me.Panel_ShipmentType.TabIndex = 239
        Me.Panel_ShipmentType.Visible = False
        '
        'Cmb_ChangeShipmentType
        '
        Me.Cmb_ChangeShipmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ChangeShipmentType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChangeShipmentType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_ChangeShipmentType.FormattingEnabled = True
        Me.Cmb_ChangeShipmentType.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Cmb_ChangeShipmentType.Location = New System.Drawing.Point(6, 27)
        Me.Cmb_ChangeShipmentType.Name = "Cmb_ChangeShipmentType"
        Me.Cmb_ChangeShipmentType.Size = New System.Drawing.Size(288, 23)
        Me.Cmb_ChangeShipmentType.TabIndex = 194
        '
        'Lbl_ChangeShipmentType
        '
        Me.Lbl_ChangeShipmentType.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ChangeShipmentType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChangeShipmentType.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ChangeShipmentType.Location = New System.Drawing.Point(-1, 0)
        Me.Lbl_ChangeShipmentType.Name = "Lbl_ChangeShipmentType"
        Me.Lbl_ChangeShipmentType.Size = New System.Drawing.Size(301, 20)
        Me.Lbl_ChangeShipmentType.TabIndex = 193
        Me.Lbl_ChangeShipmentType.Text = "Select New"
        Me.Lbl_ChangeShipmentType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_ChangeShipmentType
        '
        Me.Tb_ChangeShipmentType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ChangeShipmentType.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ChangeShipmentType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ChangeShipmentTypeCancel, Me.Tb_ChangeShipmentTypeOK})
        Me.Tb_ChangeShipmentType.Location = New System.Drawing.Point(0, 59)
        Me.Tb_ChangeShipmentType.Name = "Tb_ChangeShipmentType"
        Me.Tb_ChangeShipmentType.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ChangeShipmentType.Size = New System.Drawing.Size(299, 27)
        Me.Tb_ChangeShipmentType.TabIndex = 189
        Me.Tb_ChangeShipmentType.Text = "ToolStrip2"
        '
        'Tb_ChangeShipmentTypeCancel
        '
        Me.Tb_ChangeShipmentTypeCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeShipmentTypeCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ChangeShipmentTypeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeShipmentTypeCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeShipmentTypeCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeShipmentTypeCancel.Image = CType(resources.GetObject("Tb_ChangeShipmentTypeCancel.Image"), System.Drawing.Image)
        Me.Tb_ChangeShipmentTypeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeShipmentTypeCancel.Name = "Tb_ChangeShipmentTypeCancel"
        Me.Tb_ChangeShipmentTypeCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ChangeShipmentTypeCancel.Text = "Cance&l"
        '
        'Tb_ChangeShipmentTypeOK
        '
        Me.Tb_ChangeShipmentTypeOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeShipmentTypeOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ChangeShipmentTypeOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeShipmentTypeOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeShipmentTypeOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeShipmentTypeOK.Image = CType(resources.GetObject("Tb_ChangeShipmentTypeOK.Image"), System.Drawing.Image)
        Me.Tb_ChangeShipmentTypeOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeShipmentTypeOK.Name = "Tb_ChangeShipmentTypeOK"
        Me.Tb_ChangeShipmentTypeOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ChangeShipmentTypeOK.Text = "&Ok"
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_ResultActions.AutoSize = False
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.None
        Me.tb_ResultActions.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.ImageScalingSize = New System.Drawing.Size(16, 20)
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.ToolStripSeparator2, Me.Tb_SelectedUpload, Me.tb_actionPrintSelected, Me.Tb_SelectedWhatsApp, Me.Tb_SelectedAutoUpdateDeliveryStatus, Me.Tb_ChangeSelectedDeliveryStatus, Me.Tb_SelectedUpdateCourierChq, Me.tb_actionPrintDataSelected, Me.Tb_ChangeSelectedShipment, Me.Tb_ActionDeleteSelected, Me.Tb_ActionMakeInvoiceSelected, Me.Tb_ActionWAInvoiceSelected, Me.Tb_ActionPrintInvoiceSelected, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.Tb_StatusSelectedCount, Me.ToolStripLabel6, Me.Tb_StatusTotalCount, Me.ToolStripLabel1, Me.Txt_StandingAt})
        Me.tb_ResultActions.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 718)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.ShowItemToolTips = False
        Me.tb_ResultActions.Size = New System.Drawing.Size(1923, 70)
        Me.tb_ResultActions.TabIndex = 236
        Me.tb_ResultActions.TabStop = True
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll
        '
        Me.Tb_ActionSelectAll.AutoSize = False
        Me.Tb_ActionSelectAll.AutoToolTip = False
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(79, 32)
        Me.Tb_ActionSelectAll.Text = "Select &All"
        '
        'Tb_ActionSelectNone
        '
        Me.Tb_ActionSelectNone.AutoSize = False
        Me.Tb_ActionSelectNone.AutoToolTip = False
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(100, 32)
        Me.Tb_ActionSelectNone.Text = "Select N&one"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'Tb_SelectedUpload
        '
        Me.Tb_SelectedUpload.AutoSize = False
        Me.Tb_SelectedUpload.AutoToolTip = False
        Me.Tb_SelectedUpload.BackColor = System.Drawing.Color.Gold
        Me.Tb_SelectedUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SelectedUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SelectedUpload.ForeColor = System.Drawing.Color.Black
        Me.Tb_SelectedUpload.Image = CType(resources.GetObject("Tb_SelectedUpload.Image"), System.Drawing.Image)
        Me.Tb_SelectedUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SelectedUpload.Name = "Tb_SelectedUpload"
        Me.Tb_SelectedUpload.Size = New System.Drawing.Size(131, 32)
        Me.Tb_SelectedUpload.Text = "&Upload Selected"
        '
        'tb_actionPrintSelected
        '
        Me.tb_actionPrintSelected.AutoSize = False
        Me.tb_actionPrintSelected.AutoToolTip = False
        Me.tb_actionPrintSelected.BackColor = System.Drawing.Color.Gray
        Me.tb_actionPrintSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_actionPrintSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_actionPrintSelected.ForeColor = System.Drawing.Color.White
        Me.tb_actionPrintSelected.Image = CType(resources.GetObject("tb_actionPrintSelected.Image"), System.Drawing.Image)
        Me.tb_actionPrintSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_actionPrintSelected.Name = "tb_actionPrintSelected"
        Me.tb_actionPrintSelected.Size = New System.Drawing.Size(215, 32)
        Me.tb_actionPrintSelected.Text = "Print Courier &Slip(s) Selected"
        '
        'Tb_SelectedWhatsApp
        '
        Me.Tb_SelectedWhatsApp.AutoSize = False
        Me.Tb_SelectedWhatsApp.AutoToolTip = False
        Me.Tb_SelectedWhatsApp.BackColor = System.Drawing.Color.LimeGreen
        Me.Tb_SelectedWhatsApp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SelectedWhatsApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SelectedWhatsApp.ForeColor = System.Drawing.Color.White
        Me.Tb_SelectedWhatsApp.Image = CType(resources.GetObject("Tb_SelectedWhatsApp.Image"), System.Drawing.Image)
        Me.Tb_SelectedWhatsApp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SelectedWhatsApp.Name = "Tb_SelectedWhatsApp"
        Me.Tb_SelectedWhatsApp.Size = New System.Drawing.Size(155, 32)
        Me.Tb_SelectedWhatsApp.Text = "WhatsApp Selected"
        '
        'Tb_SelectedAutoUpdateDeliveryStatus
        '
        Me.Tb_SelectedAutoUpdateDeliveryStatus.AutoSize = False
        Me.Tb_SelectedAutoUpdateDeliveryStatus.AutoToolTip = False
        Me.Tb_SelectedAutoUpdateDeliveryStatus.BackColor = System.Drawing.Color.RoyalBlue
        Me.Tb_SelectedAutoUpdateDeliveryStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SelectedAutoUpdateDeliveryStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SelectedAutoUpdateDeliveryStatus.ForeColor = System.Drawing.Color.White
        Me.Tb_SelectedAutoUpdateDeliveryStatus.Image = CType(resources.GetObject("Tb_SelectedAutoUpdateDeliveryStatus.Image"), System.Drawing.Image)
        Me.Tb_SelectedAutoUpdateDeliveryStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SelectedAutoUpdateDeliveryStatus.Name = "Tb_SelectedAutoUpdateDeliveryStatus"
        Me.Tb_SelectedAutoUpdateDeliveryStatus.Size = New System.Drawing.Size(243, 32)
        Me.Tb_SelectedAutoUpdateDeliveryStatus.Text = "Update Deliver&y Status Selected"
        '
        'Tb_ChangeSelectedDeliveryStatus
        '
        Me.Tb_ChangeSelectedDeliveryStatus.AutoSize = False
        Me.Tb_ChangeSelectedDeliveryStatus.AutoToolTip = False
        Me.Tb_ChangeSelectedDeliveryStatus.BackColor = System.Drawing.Color.Sienna
        Me.Tb_ChangeSelectedDeliveryStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeSelectedDeliveryStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeSelectedDeliveryStatus.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeSelectedDeliveryStatus.Image = CType(resources.GetObject("Tb_ChangeSelectedDeliveryStatus.Image"), System.Drawing.Image)
        Me.Tb_ChangeSelectedDeliveryStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeSelectedDeliveryStatus.Name = "Tb_ChangeSelectedDeliveryStatus"
        Me.Tb_ChangeSelectedDeliveryStatus.Size = New System.Drawing.Size(237, 32)
        Me.Tb_ChangeSelectedDeliveryStatus.Text = "Chnge Delivery Status Selected"
        '
        'Tb_SelectedUpdateCourierChq
        '
        Me.Tb_SelectedUpdateCourierChq.AutoSize = False
        Me.Tb_SelectedUpdateCourierChq.AutoToolTip = False
        Me.Tb_SelectedUpdateCourierChq.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Tb_SelectedUpdateCourierChq.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SelectedUpdateCourierChq.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SelectedUpdateCourierChq.ForeColor = System.Drawing.Color.White
        Me.Tb_SelectedUpdateCourierChq.Image = CType(resources.GetObject("Tb_SelectedUpdateCourierChq.Image"), System.Drawing.Image)
        Me.Tb_SelectedUpdateCourierChq.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SelectedUpdateCourierChq.Name = "Tb_SelectedUpdateCourierChq"
        Me.Tb_SelectedUpdateCourierChq.Size = New System.Drawing.Size(221, 32)
        Me.Tb_SelectedUpdateCourierChq.Text = "Update Courier Chq Selected"
        '
        'tb_actionPrintDataSelected
        '
        Me.tb_actionPrintDataSelected.AutoSize = False
        Me.tb_actionPrintDataSelected.AutoToolTip = False
        Me.tb_actionPrintDataSelected.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_actionPrintDataSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_actionPrintDataSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_actionPrintDataSelected.ForeColor = System.Drawing.Color.Black
        Me.tb_actionPrintDataSelected.Image = CType(resources.GetObject("tb_actionPrintDataSelected.Image"), System.Drawing.Image)
        Me.tb_actionPrintDataSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_actionPrintDataSelected.Name = "tb_actionPrintDataSelected"
        Me.tb_actionPrintDataSelected.Size = New System.Drawing.Size(206, 32)
        Me.tb_actionPrintDataSelected.Text = "&Print Courier Data Selected"
        '
        'Tb_ChangeSelectedShipment
        '
        Me.Tb_ChangeSelectedShipment.AutoSize = False
        Me.Tb_ChangeSelectedShipment.AutoToolTip = False
        Me.Tb_ChangeSelectedShipment.BackColor = System.Drawing.Color.Chartreuse
        Me.Tb_ChangeSelectedShipment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeSelectedShipment.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeSelectedShipment.ForeColor = System.Drawing.Color.Black
        Me.Tb_ChangeSelectedShipment.Image = CType(resources.GetObject("Tb_ChangeSelectedShipment.Image"), System.Drawing.Image)
        Me.Tb_ChangeSelectedShipment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeSelectedShipment.Name = "Tb_ChangeSelectedShipment"
        Me.Tb_ChangeSelectedShipment.Size = New System.Drawing.Size(237, 32)
        Me.Tb_ChangeSelectedShipment.Text = "Chnge Shipment Type Selected"
        Me.Tb_ChangeSelectedShipment.Visible = False
        '
        'Tb_ActionDeleteSelected
        '
        Me.Tb_ActionDeleteSelected.AutoSize = False
        Me.Tb_ActionDeleteSelected.AutoToolTip = False
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.Red
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(127, 32)
        Me.Tb_ActionDeleteSelected.Text = "&Delete Selected"
        Me.Tb_ActionDeleteSelected.Visible = False
        '
        'Tb_ActionMakeInvoiceSelected
        '
        Me.Tb_ActionMakeInvoiceSelected.AutoSize = False
        Me.Tb_ActionMakeInvoiceSelected.AutoToolTip = False
        Me.Tb_ActionMakeInvoiceSelected.BackColor = System.Drawing.Color.Maroon
        Me.Tb_ActionMakeInvoiceSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionMakeInvoiceSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionMakeInvoiceSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionMakeInvoiceSelected.Image = CType(resources.GetObject("Tb_ActionMakeInvoiceSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionMakeInvoiceSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionMakeInvoiceSelected.Name = "Tb_ActionMakeInvoiceSelected"
        Me.Tb_ActionMakeInvoiceSelected.Size = New System.Drawing.Size(191, 32)
        Me.Tb_ActionMakeInvoiceSelected.Text = "Make Invoice(s) Selected"
        '
        'Tb_ActionWAInvoiceSelected
        '
        Me.Tb_ActionWAInvoiceSelected.AutoSize = False
        Me.Tb_ActionWAInvoiceSelected.AutoToolTip = False
        Me.Tb_ActionWAInvoiceSelected.BackColor = System.Drawing.Color.LimeGreen
        Me.Tb_ActionWAInvoiceSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionWAInvoiceSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionWAInvoiceSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionWAInvoiceSelected.Image = CType(resources.GetObject("Tb_ActionWAInvoiceSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionWAInvoiceSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionWAInvoiceSelected.Name = "Tb_ActionWAInvoiceSelected"
        Me.Tb_ActionWAInvoiceSelected.Size = New System.Drawing.Size(191, 32)
        Me.Tb_ActionWAInvoiceSelected.Text = "WA Selected Invoice(s)"
        '
        'Tb_ActionPrintInvoiceSelected
        '
        Me.Tb_ActionPrintInvoiceSelected.AutoSize = False
        Me.Tb_ActionPrintInvoiceSelected.AutoToolTip = False
        Me.Tb_ActionPrintInvoiceSelected.BackColor = System.Drawing.Color.MistyRose
        Me.Tb_ActionPrintInvoiceSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionPrintInvoiceSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionPrintInvoiceSelected.ForeColor = System.Drawing.Color.Maroon
        Me.Tb_ActionPrintInvoiceSelected.Image = CType(resources.GetObject("Tb_ActionPrintInvoiceSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionPrintInvoiceSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionPrintInvoiceSelected.Name = "Tb_ActionPrintInvoiceSelected"
        Me.Tb_ActionPrintInvoiceSelected.Size = New System.Drawing.Size(191, 32)
        Me.Tb_ActionPrintInvoiceSelected.Text = "Print Selected Invoice(s)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel2.Image = CType(resources.GetObject("ToolStripLabel2.Image"), System.Drawing.Image)
        Me.ToolStripLabel2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(75, 32)
        Me.ToolStripLabel2.Text = "Selected :"
        '
        'Tb_StatusSelectedCount
        '
        Me.Tb_StatusSelectedCount.AutoSize = False
        Me.Tb_StatusSelectedCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Maroon
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(50, 32)
        Me.Tb_StatusSelectedCount.Text = "0"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.AutoSize = False
        Me.ToolStripLabel6.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel6.Image = CType(resources.GetObject("ToolStripLabel6.Image"), System.Drawing.Image)
        Me.ToolStripLabel6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(24, 32)
        Me.ToolStripLabel6.Text = "of"
        '
        'Tb_StatusTotalCount
        '
        Me.Tb_StatusTotalCount.AutoSize = False
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Maroon
        Me.Tb_StatusTotalCount.Image = CType(resources.GetObject("Tb_StatusTotalCount.Image"), System.Drawing.Image)
        Me.Tb_StatusTotalCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusTotalCount.Name = "Tb_StatusTotalCount"
        Me.Tb_StatusTotalCount.Size = New System.Drawing.Size(50, 32)
        Me.Tb_StatusTotalCount.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripLabel1.Size = New System.Drawing.Size(95, 32)
        Me.ToolStripLabel1.Text = "Standing at: "
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.AutoSize = False
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Txt_StandingAt.Size = New System.Drawing.Size(50, 32)
        Me.Txt_StandingAt.Text = "0"
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(126, 3)
        Me.TextBox13.MaxLength = 250
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(89, 27)
        Me.TextBox13.TabIndex = 13039
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(3, 3)
        Me.TextBox14.MaxLength = 250
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(89, 27)
        Me.TextBox14.TabIndex = 0
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label56.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label56.Location = New System.Drawing.Point(98, 6)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(19, 20)
        Me.Label56.TabIndex = 13019
        Me.Label56.Text = "~"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_ShipmentCollection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1940, 1000)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Txt_Id)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Tab_Main)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_ShipmentCollection"
        Me.Text = "Frm_ShipmentCollection"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Tlp_Cost.ResumeLayout(False)
        Me.Tlp_Cost.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.tlp_OurInvoice.ResumeLayout(False)
        Me.tlp_OurInvoice.PerformLayout()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.Tlp_DelStatus.ResumeLayout(False)
        CType(Me.Pic_DelStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_DelStatus_n.ResumeLayout(False)
        Me.Tlp_DelStatus_n.PerformLayout()
        CType(Me.Pic_DelStatus_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.Panel_DeliveryStatus.ResumeLayout(False)
        Me.Panel_DeliveryStatus.PerformLayout()
        Me.Tb_ChangeDeliveryStatus.ResumeLayout(False)
        Me.Tb_ChangeDeliveryStatus.PerformLayout()
        Me.Panel_ShipmentType.ResumeLayout(False)
        Me.Panel_ShipmentType.PerformLayout()
        Me.Tb_ChangeShipmentType.ResumeLayout(False)
        Me.Tb_ChangeShipmentType.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
