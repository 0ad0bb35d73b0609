Partial Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ShipmentCollection))
        '
        'Grd_Results
        '
        Me.Grd_Results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(450, 6)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1476, 709)
        Me.Grd_Results.TabIndex = 1
        '
        'Dt_TransDate
        '
        Me.Dt_TransDate.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_TransDate.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_TransDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_TransDate.Location = New System.Drawing.Point(173, 35)
        Me.Dt_TransDate.Name = "Dt_TransDate"
        Me.Dt_TransDate.Size = New System.Drawing.Size(123, 27)
        Me.Dt_TransDate.TabIndex = 0
        '
        'Lbl_Party
        '
        Me.Lbl_Party.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Party.AutoSize = True
        Me.Lbl_Party.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Party.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Party.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Party.Name = "Lbl_Party"
        Me.Lbl_Party.Size = New System.Drawing.Size(98, 20)
        Me.Lbl_Party.TabIndex = 13015
        Me.Lbl_Party.Text = "Shipper's A/C"
        Me.Lbl_Party.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(1846, 48)
        Me.Txt_Id.MaxLength = 249
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(88, 27)
        Me.Txt_Id.TabIndex = 13072
        Me.Txt_Id.TabStop = False
        Me.Txt_Id.Visible = False
        '
        'Cmb_ShipmentType
        '
        Me.Cmb_ShipmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShipmentType.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ShipmentType.FormattingEnabled = True
        Me.Cmb_ShipmentType.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_ShipmentType.Location = New System.Drawing.Point(173, 35)
        Me.Cmb_ShipmentType.Name = "Cmb_ShipmentType"
        Me.Cmb_ShipmentType.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_ShipmentType.TabIndex = 4
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 963)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1940, 37)
        Me.Tb_Navigation.TabIndex = 13082
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Me.Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_First.Size = New System.Drawing.Size(87, 30)
        Me.Move_First.Text = "Move Firs&t"
        '
        'Move_Previous
        '
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Me.Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Previous.Size = New System.Drawing.Size(115, 30)
        Me.Move_Previous.Text = "Move Pre&vious"
        '
        'Tb_Refresh
        '
        Me.Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Me.Tb_Refresh.Text = "Refresh"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Me.Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Next.Size = New System.Drawing.Size(91, 30)
        Me.Move_Next.Text = "Move &Next"
        '
        'Move_Last
        '
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(3, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 20)
        Me.Label8.TabIndex = 13015
        Me.Label8.Text = "Shipment Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(3, 135)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 20)
        Me.Label19.TabIndex = 13015
        Me.Label19.Text = "Shipper's Address"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(173, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(123, 27)
        Me.Txt_DisplayId.TabIndex = 0
        Me.Txt_DisplayId.TabStop = False
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(3, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 20)
        Me.Label20.TabIndex = 13015
        Me.Label20.Text = "Consignee Name"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ShipperName
        '
        Me.Txt_ShipperName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ShipperName.Location = New System.Drawing.Point(173, 35)
        Me.Txt_ShipperName.MaxLength = 250
        Me.Txt_ShipperName.Name = "Txt_ShipperName"
        Me.Txt_ShipperName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ShipperName.TabIndex = 2
        '
        'Lbl_HotelAmount
        '
        Me.Lbl_HotelAmount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_HotelAmount.AutoSize = True
        Me.Lbl_HotelAmount.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HotelAmount.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_HotelAmount.Location = New System.Drawing.Point(3, 105)
        Me.Lbl_HotelAmount.Name = "Lbl_HotelAmount"
        Me.Lbl_HotelAmount.Size = New System.Drawing.Size(97, 20)
        Me.Lbl_HotelAmount.TabIndex = 13016
        Me.Lbl_HotelAmount.Text = "COD Amount"
        Me.Lbl_HotelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label25.Location = New System.Drawing.Point(3, 135)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(135, 20)
        Me.Label25.TabIndex = 13015
        Me.Label25.Text = "Consignee Address"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ImportFromExcel, Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.ToolStripTextBox1, Me.Tb_AutoAddSave, Me.tb_Upload, Me.Tb_UpdateDeliveryStatus, Me.Tb_Whatsapp})
        Me.ToolStrip1.Location = New System.Drawing.Point(10, 6)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip1.Size = New System.Drawing.Size(695, 39)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 13080
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Tb_ImportFromExcel
        '
        Me.Tb_ImportFromExcel.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_ImportFromExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ImportFromExcel.ForeColor = System.Drawing.Color.White
        Me.Tb_ImportFromExcel.Image = CType(resources.GetObject("Tb_ImportFromExcel.Image"), System.Drawing.Image)
        Me.Tb_ImportFromExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ImportFromExcel.Name = "Tb_ImportFromExcel"
        Me.Tb_ImportFromExcel.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_ImportFromExcel.Size = New System.Drawing.Size(142, 32)
        Me.Tb_ImportFromExcel.Text = "Import From E&xcel"
        '
        'Tb_Add
        '
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Image = CType(resources.GetObject("Tb_Add.Image"), System.Drawing.Image)
        Me.Tb_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Add.Size = New System.Drawing.Size(49, 32)
        Me.Tb_Add.Text = "Add"
        '
        'Tb_Delete
        '
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Image = CType(resources.GetObject("Tb_Delete.Image"), System.Drawing.Image)
        Me.Tb_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Size = New System.Drawing.Size(57, 32)
        Me.Tb_Delete.Text = "Delete"
        '
        'Tb_Edit
        '
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Image = CType(resources.GetObject("Tb_Edit.Image"), System.Drawing.Image)
        Me.Tb_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Size = New System.Drawing.Size(39, 32)
        Me.Tb_Edit.Text = "Edit"
        '
        'Tb_Revert
        '
        Me.Tb_Revert.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Revert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Revert.ForeColor = System.Drawing.Color.White
        Me.Tb_Revert.Image = CType(resources.GetObject("Tb_Revert.Image"), System.Drawing.Image)
        Me.Tb_Revert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Revert.Name = "Tb_Revert"
        Me.Tb_Revert.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Revert.Size = New System.Drawing.Size(63, 32)
        Me.Tb_Revert.Text = "Revert"
        Me.Tb_Revert.Visible = False
        '
        'Tb_Save
        '
        Me.Tb_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Save.ForeColor = System.Drawing.Color.White
        Me.Tb_Save.Image = CType(resources.GetObject("Tb_Save.Image"), System.Drawing.Image)
        Me.Tb_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Size = New System.Drawing.Size(44, 32)
        Me.Tb_Save.Text = "Save"
        Me.Tb_Save.Visible = False
        '
        'Tb_find
        '
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Image = CType(resources.GetObject("Tb_find.Image"), System.Drawing.Image)
        Me.Tb_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_find.Text = "Find"
        '
        'Tb_Print
        '
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "Print"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(0, 35)
        '
        'Tb_AutoAddSave
        '
        Me.Tb_AutoAddSave.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AutoAddSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AutoAddSave.ForeColor = System.Drawing.Color.White
        Me.Tb_AutoAddSave.Image = CType(resources.GetObject("Tb_AutoAddSave.Image"), System.Drawing.Image)
        Me.Tb_AutoAddSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AutoAddSave.Name = "Tb_AutoAddSave"
        Me.Tb_AutoAddSave.Size = New System.Drawing.Size(127, 32)
        Me.Tb_AutoAddSave.Text = "Tb_AutoAddSave"
        Me.Tb_AutoAddSave.Visible = False
        '
        'tb_Upload
        '
        Me.tb_Upload.BackColor = System.Drawing.Color.Orange
        Me.tb_Upload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Upload.ForeColor = System.Drawing.Color.White
        Me.tb_Upload.Image = CType(resources.GetObject("tb_Upload.Image"), System.Drawing.Image)
        Me.tb_Upload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Upload.Name = "tb_Upload"
        Me.tb_Upload.Size = New System.Drawing.Size(62, 32)
        Me.tb_Upload.Text = "Upload"
        '
        'Tb_UpdateDeliveryStatus
        '
        Me.Tb_UpdateDeliveryStatus.BackColor = System.Drawing.Color.RoyalBlue
        Me.Tb_UpdateDeliveryStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_UpdateDeliveryStatus.ForeColor = System.Drawing.Color.White
        Me.Tb_UpdateDeliveryStatus.Image = CType(resources.GetObject("Tb_UpdateDeliveryStatus.Image"), System.Drawing.Image)
        Me.Tb_UpdateDeliveryStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_UpdateDeliveryStatus.Name = "Tb_UpdateDeliveryStatus"
        Me.Tb_UpdateDeliveryStatus.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_UpdateDeliveryStatus.Size = New System.Drawing.Size(172, 32)
        Me.Tb_UpdateDeliveryStatus.Text = "Update Delivery Status"
        '
        'Tb_Whatsapp
        '
        Me.Tb_Whatsapp.BackColor = System.Drawing.Color.LimeGreen
        Me.Tb_Whatsapp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Whatsapp.ForeColor = System.Drawing.Color.White
        Me.Tb_Whatsapp.Image = CType(resources.GetObject("Tb_Whatsapp.Image"), System.Drawing.Image)
        Me.Tb_Whatsapp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Whatsapp.Name = "Tb_Whatsapp"
        Me.Tb_Whatsapp.Size = New System.Drawing.Size(82, 32)
        Me.Tb_Whatsapp.Text = "WhatsApp"
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(-2, 3)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13079
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1940, 34)
        Me.Lbl_FormCaption.TabIndex = 13078
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(427, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 13077
        Me.Label6.Text = "Company"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(513, 48)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 13075
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(13, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 13076
        Me.Label4.Text = "Fiscal Year"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(98, 48)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_FiscalYear.TabIndex = 13073
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(-2, 82)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1940, 878)
        Me.Tab_Main.TabIndex = 13081
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.FlowLayoutPanel1)
        Me.Tab_mainEntry.Controls.Add(Me.ToolStrip1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1932, 840)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel18)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel19)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel20)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Cost)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel24)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlp_OurInvoice)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 48)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1926, 786)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.AutoSize = True
        Me.TableLayoutPanel18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel18.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.Label78, 0, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.Label79, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Dt_TransDate, 1, 1)
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 2
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(460, 64)
        Me.TableLayoutPanel18.TabIndex = 0
        Me.TableLayoutPanel18.TabStop = True
        '
        'Label78
        '
        Me.Label78.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label78.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label78.Location = New System.Drawing.Point(3, 38)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(41, 20)
        Me.Label78.TabIndex = 13014
        Me.Label78.Text = "Date"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label79.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label79.Location = New System.Drawing.Point(3, 6)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(22, 20)
        Me.Label79.TabIndex = 1001
        Me.Label79.Text = "Id"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.AutoSize = True
        Me.TableLayoutPanel19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel19.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel19.ColumnCount = 2
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.Cmb_CourierCompanySentVia, 1, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel19.Controls.Add(Me.Cmb_ShipmentType, 1, 1)
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(3, 73)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 2
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(460, 66)
        Me.TableLayoutPanel19.TabIndex = 1
        Me.TableLayoutPanel19.TabStop = True
        '
        'Cmb_CourierCompanySentVia
        '
        Me.Cmb_CourierCompanySentVia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CourierCompanySentVia.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CourierCompanySentVia.FormattingEnabled = True
        Me.Cmb_CourierCompanySentVia.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_CourierCompanySentVia.Location = New System.Drawing.Point(173, 3)
        Me.Cmb_CourierCompanySentVia.Name = "Cmb_CourierCompanySentVia"
        Me.Cmb_CourierCompanySentVia.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_CourierCompanySentVia.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label27.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label27.Location = New System.Drawing.Point(3, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(124, 20)
        Me.Label27.TabIndex = 13016
        Me.Label27.Text = "Courier Company"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.AutoSize = True
        Me.TableLayoutPanel20.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel20.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel20.ColumnCount = 2
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel20.Controls.Add(Me.Txt_ShipperCNIC, 1, 3)
        Me.TableLayoutPanel20.Controls.Add(Me.Txt_ShipperProvince, 1, 7)
        Me.TableLayoutPanel20.Controls.Add(Me.SlcMultiCombo_Shipper, 1, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.Txt_ShipperName, 1, 1)
        Me.TableLayoutPanel20.Controls.Add(Me.Txt_ShipperPhone, 1, 2)
        Me.TableLayoutPanel20.Controls.Add(Me.Txt_ShipperAddress, 1, 4)
        Me.TableLayoutPanel20.Controls.Add(Me.Label12, 0, 3)
        Me.TableLayoutPanel20.Controls.Add(Me.Txt_ShipperEmail, 1, 5)
        Me.TableLayoutPanel20.Controls.Add(Me.SlcMultiCombo_ShipperCity, 1, 6)
        Me.TableLayoutPanel20.Controls.Add(Me.Label58, 0, 7)
        Me.TableLayoutPanel20.Controls.Add(Me.Lbl_Party, 0, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.Label9, 0, 1)
        Me.TableLayoutPanel20.Controls.Add(Me.Lbl_TravelAgent, 0, 2)
        Me.TableLayoutPanel20.Controls.Add(Me.Label19, 0, 4)
        Me.TableLayoutPanel20.Controls.Add(Me.Label18, 0, 5)
        Me.TableLayoutPanel20.Controls.Add(Me.Label22, 0, 6)
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(3, 145)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 8
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(460, 257)
        Me.TableLayoutPanel20.TabIndex = 2
        Me.TableLayoutPanel20.TabStop = True
        '
        'Txt_ShipperCNIC
        '
        Me.Txt_ShipperCNIC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ShipperCNIC.Location = New System.Drawing.Point(173, 99)
        Me.Txt_ShipperCNIC.MaxLength = 250
        Me.Txt_ShipperCNIC.Name = "Txt_ShipperCNIC"
        Me.Txt_ShipperCNIC.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ShipperCNIC.TabIndex = 4
        '
        'Txt_ShipperProvince
        '
        Me.Txt_ShipperProvince.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ShipperProvince.AutoSize = True
        Me.Txt_ShipperProvince.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ShipperProvince.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ShipperProvince.Location = New System.Drawing.Point(173, 231)
        Me.Txt_ShipperProvince.Name = "Txt_ShipperProvince"
        Me.Txt_ShipperProvince.Size = New System.Drawing.Size(15, 20)
        Me.Txt_ShipperProvince.TabIndex = 13019
        Me.Txt_ShipperProvince.Text = "-"
        Me.Txt_ShipperProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ShipperPhone
        '
        Me.Txt_ShipperPhone.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ShipperPhone.Location = New System.Drawing.Point(173, 67)
        Me.Txt_ShipperPhone.MaxLength = 250
        Me.Txt_ShipperPhone.Name = "Txt_ShipperPhone"
        Me.Txt_ShipperPhone.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ShipperPhone.TabIndex = 3
        '
        'Txt_ShipperAddress
        '
        Me.Txt_ShipperAddress.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ShipperAddress.Location = New System.Drawing.Point(173, 132)
        Me.Txt_ShipperAddress.MaxLength = 250
        Me.Txt_ShipperAddress.Name = "Txt_ShipperAddress"
        Me.Txt_ShipperAddress.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ShipperAddress.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label12.Location = New System.Drawing.Point(3, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 20)
        Me.Label12.TabIndex = 13017
        Me.Label12.Text = "Shipper's CNIC"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ShipperEmail
        '
        Me.Txt_ShipperEmail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ShipperEmail.Location = New System.Drawing.Point(173, 164)
        Me.Txt_ShipperEmail.MaxLength = 250
        Me.Txt_ShipperEmail.Name = "Txt_ShipperEmail"
        Me.Txt_ShipperEmail.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ShipperEmail.TabIndex = 6
        '
        'SlcMultiCombo_ShipperCity
        '
        Me.SlcMultiCombo_ShipperCity.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ShipperCity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ShipperCity.Location = New System.Drawing.Point(173, 197)
        Me.SlcMultiCombo_ShipperCity.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ShipperCity.MyId = ""
        Me.SlcMultiCombo_ShipperCity.MyText = ""
        Me.SlcMultiCombo_ShipperCity.Name = "SlcMultiCombo_ShipperCity"
        Me.SlcMultiCombo_ShipperCity.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ShipperCity.TabIndex = 7
        '
        'Label58
        '
        Me.Label58.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label58.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label58.Location = New System.Drawing.Point(3, 231)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(129, 20)
        Me.Label58.TabIndex = 13018
        Me.Label58.Text = "Shipper's Province"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TravelAgent
        '
        Me.Lbl_TravelAgent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TravelAgent.AutoSize = True
        Me.Lbl_TravelAgent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_TravelAgent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TravelAgent.Location = New System.Drawing.Point(3, 70)
        Me.Lbl_TravelAgent.Name = "Lbl_TravelAgent"
        Me.Lbl_TravelAgent.Size = New System.Drawing.Size(114, 20)
        Me.Lbl_TravelAgent.TabIndex = 13016
        Me.Lbl_TravelAgent.Text = "Shipper's Phone"
        Me.Lbl_TravelAgent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label18.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label18.Location = New System.Drawing.Point(3, 167)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 20)
        Me.Label18.TabIndex = 13016
        Me.Label18.Text = "Shipper's Email"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label22.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label22.Location = New System.Drawing.Point(3, 199)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, 20)
        Me.Label22.TabIndex = 13017
        Me.Label22.Text = "Shipper's City"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_1.Controls.Add(Me.Txt_ConsigneeAddress, 1, 4)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_ConsigneeCity, 1, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_ConsigneePhone2, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Label42, 0, 3)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_ConsigneeCountry, 1, 7)
        Me.Tlp_1.Controls.Add(Me.Txt_ConsigneeProvince, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Label40, 0, 7)
        Me.Tlp_1.Controls.Add(Me.Label60, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Txt_ConsigneePhone, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Txt_ConsigneeEmail, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_ConsigneeName, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Label24, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Label23, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Label25, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Label26, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Label20, 0, 0)
        Me.Tlp_1.Location = New System.Drawing.Point(3, 408)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 8
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(460, 257)
        Me.Tlp_1.TabIndex = 3
        Me.Tlp_1.TabStop = True
        '
        'Txt_ConsigneeAddress
        '
        Me.Txt_ConsigneeAddress.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConsigneeAddress.Location = New System.Drawing.Point(173, 132)
        Me.Txt_ConsigneeAddress.MaxLength = 250
        Me.Txt_ConsigneeAddress.Name = "Txt_ConsigneeAddress"
        Me.Txt_ConsigneeAddress.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ConsigneeAddress.TabIndex = 12
        '
        'SlcMultiCombo_ConsigneeCity
        '
        Me.SlcMultiCombo_ConsigneeCity.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ConsigneeCity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ConsigneeCity.Location = New System.Drawing.Point(173, 165)
        Me.SlcMultiCombo_ConsigneeCity.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ConsigneeCity.MyId = ""
        Me.SlcMultiCombo_ConsigneeCity.MyText = ""
        Me.SlcMultiCombo_ConsigneeCity.Name = "SlcMultiCombo_ConsigneeCity"
        Me.SlcMultiCombo_ConsigneeCity.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ConsigneeCity.TabIndex = 13
        '
        'Txt_ConsigneePhone2
        '
        Me.Txt_ConsigneePhone2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConsigneePhone2.Location = New System.Drawing.Point(173, 99)
        Me.Txt_ConsigneePhone2.MaxLength = 250
        Me.Txt_ConsigneePhone2.Name = "Txt_ConsigneePhone2"
        Me.Txt_ConsigneePhone2.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ConsigneePhone2.TabIndex = 11
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label42.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label42.Location = New System.Drawing.Point(3, 102)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(135, 20)
        Me.Label42.TabIndex = 13016
        Me.Label42.Text = "Consignee Phone 2"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_ConsigneeCountry
        '
        Me.SlcMultiCombo_ConsigneeCountry.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ConsigneeCountry.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ConsigneeCountry.Location = New System.Drawing.Point(173, 229)
        Me.SlcMultiCombo_ConsigneeCountry.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ConsigneeCountry.MyId = ""
        Me.SlcMultiCombo_ConsigneeCountry.MyText = ""
        Me.SlcMultiCombo_ConsigneeCountry.Name = "SlcMultiCombo_ConsigneeCountry"
        Me.SlcMultiCombo_ConsigneeCountry.Size = New System.Drawing.Size(280, 24)
    End Sub

End Class
