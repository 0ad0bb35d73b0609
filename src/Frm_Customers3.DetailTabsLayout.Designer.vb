Partial Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Customers3))
        Me.Tlp_API.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_API.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_API.Size = New System.Drawing.Size(429, 122)
        Me.Tlp_API.TabIndex = 9
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Opt_ApiConnected, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Opt_ApiManual, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(139, 32)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(240, 26)
        Me.TableLayoutPanel2.TabIndex = 5005
        '
        'Opt_ApiConnected
        '
        Me.Opt_ApiConnected.AutoSize = True
        Me.Opt_ApiConnected.Location = New System.Drawing.Point(73, 3)
        Me.Opt_ApiConnected.Name = "Opt_ApiConnected"
        Me.Opt_ApiConnected.Size = New System.Drawing.Size(126, 17)
        Me.Opt_ApiConnected.TabIndex = 36
        Me.Opt_ApiConnected.Text = "Connected with API"
        Me.Opt_ApiConnected.UseVisualStyleBackColor = True
        '
        'Opt_ApiManual
        '
        Me.Opt_ApiManual.AutoSize = True
        Me.Opt_ApiManual.Checked = True
        Me.Opt_ApiManual.Location = New System.Drawing.Point(3, 3)
        Me.Opt_ApiManual.Name = "Opt_ApiManual"
        Me.Opt_ApiManual.Size = New System.Drawing.Size(64, 17)
        Me.Opt_ApiManual.TabIndex = 35
        Me.Opt_ApiManual.TabStop = True
        Me.Opt_ApiManual.Text = "Manual"
        Me.Opt_ApiManual.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(3, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 20)
        Me.Label26.TabIndex = 13012
        Me.Label26.Text = "Connectivity"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label24.Location = New System.Drawing.Point(3, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 21)
        Me.Label24.TabIndex = 13011
        Me.Label24.Text = "API Details"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ApiKey
        '
        Me.Lbl_ApiKey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ApiKey.AutoSize = True
        Me.Lbl_ApiKey.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ApiKey.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ApiKey.Location = New System.Drawing.Point(3, 64)
        Me.Lbl_ApiKey.Name = "Lbl_ApiKey"
        Me.Lbl_ApiKey.Size = New System.Drawing.Size(59, 20)
        Me.Lbl_ApiKey.TabIndex = 5000
        Me.Lbl_ApiKey.Text = "API Key"
        Me.Lbl_ApiKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ApiPassword
        '
        Me.Lbl_ApiPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ApiPassword.AutoSize = True
        Me.Lbl_ApiPassword.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ApiPassword.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ApiPassword.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_ApiPassword.Name = "Lbl_ApiPassword"
        Me.Lbl_ApiPassword.Size = New System.Drawing.Size(96, 20)
        Me.Lbl_ApiPassword.TabIndex = 32
        Me.Lbl_ApiPassword.Text = "API Password"
        Me.Lbl_ApiPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ApiKey
        '
        Me.Txt_ApiKey.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ApiKey.Location = New System.Drawing.Point(142, 61)
        Me.Txt_ApiKey.MaxLength = 250
        Me.Txt_ApiKey.Name = "Txt_ApiKey"
        Me.Txt_ApiKey.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ApiKey.TabIndex = 0
        '
        'Txt_ApiPassword
        '
        Me.Txt_ApiPassword.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ApiPassword.Location = New System.Drawing.Point(142, 93)
        Me.Txt_ApiPassword.MaxLength = 250
        Me.Txt_ApiPassword.Name = "Txt_ApiPassword"
        Me.Txt_ApiPassword.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ApiPassword.TabIndex = 1
        '
        'Panel_ShipmentCharges
        '
        Me.Panel_ShipmentCharges.Controls.Add(Me.SplitContainer_ShipmentCharges)
        Me.Panel_ShipmentCharges.Location = New System.Drawing.Point(1434, 389)
        Me.Panel_ShipmentCharges.Name = "Panel_ShipmentCharges"
        Me.Panel_ShipmentCharges.Size = New System.Drawing.Size(700, 400)
        Me.Panel_ShipmentCharges.TabIndex = 8
        '
        'SplitContainer_ShipmentCharges
        '
        Me.SplitContainer_ShipmentCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_ShipmentCharges.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_ShipmentCharges.Name = "SplitContainer_ShipmentCharges"
        '
        'SplitContainer_ShipmentCharges.Panel1
        '
        Me.SplitContainer_ShipmentCharges.Panel1.Controls.Add(Me.Tvw_ShipmentCharges)
        '
        'SplitContainer_ShipmentCharges.Panel2
        '
        Me.SplitContainer_ShipmentCharges.Panel2.Controls.Add(Me.Tlp_ShipmentCharges)
        Me.SplitContainer_ShipmentCharges.Size = New System.Drawing.Size(700, 400)
        Me.SplitContainer_ShipmentCharges.SplitterDistance = 359
        Me.SplitContainer_ShipmentCharges.TabIndex = 13073
        '
        'Tvw_ShipmentCharges
        '
        Me.Tvw_ShipmentCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tvw_ShipmentCharges.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_ShipmentCharges.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Tvw_ShipmentCharges.Location = New System.Drawing.Point(0, 0)
        Me.Tvw_ShipmentCharges.Name = "Tvw_ShipmentCharges"
        Me.Tvw_ShipmentCharges.Size = New System.Drawing.Size(359, 400)
        Me.Tvw_ShipmentCharges.TabIndex = 13069
        '
        'Tlp_ShipmentCharges
        '
        Me.Tlp_ShipmentCharges.AutoSize = True
        Me.Tlp_ShipmentCharges.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ShipmentCharges.BackColor = System.Drawing.Color.White
        Me.Tlp_ShipmentCharges.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Tlp_ShipmentCharges.ColumnCount = 2
        Me.Tlp_ShipmentCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.Tlp_ShipmentCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Txt_Shipment_GST, 1, 4)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Txt_Shipment_FuelSurcharge, 1, 3)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Label15, 0, 4)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Label16, 0, 5)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Label17, 0, 1)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Label20, 0, 2)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Label21, 0, 3)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Txt_Shipment_FromWt, 1, 0)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Label23, 0, 0)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Txt_Shipment_ToWt, 1, 1)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Txt_Shipment_DeliveryChg, 1, 2)
        Me.Tlp_ShipmentCharges.Controls.Add(Me.Txt_Shipment_ReturnChg, 1, 5)
        Me.Tlp_ShipmentCharges.Location = New System.Drawing.Point(3, 4)
        Me.Tlp_ShipmentCharges.Name = "Tlp_ShipmentCharges"
        Me.Tlp_ShipmentCharges.RowCount = 6
        Me.Tlp_ShipmentCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipmentCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipmentCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipmentCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipmentCharges.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_ShipmentCharges.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_ShipmentCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_ShipmentCharges.Size = New System.Drawing.Size(311, 201)
        Me.Tlp_ShipmentCharges.TabIndex = 6
        Me.Tlp_ShipmentCharges.Visible = False
        '
        'Txt_Shipment_GST
        '
        Me.Txt_Shipment_GST.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Shipment_GST.Location = New System.Drawing.Point(144, 136)
        Me.Txt_Shipment_GST.MaxLength = 250
        Me.Txt_Shipment_GST.Name = "Txt_Shipment_GST"
        Me.Txt_Shipment_GST.Size = New System.Drawing.Size(163, 27)
        Me.Txt_Shipment_GST.TabIndex = 5
        '
        'Txt_Shipment_FuelSurcharge
        '
        Me.Txt_Shipment_FuelSurcharge.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Shipment_FuelSurcharge.Location = New System.Drawing.Point(144, 103)
        Me.Txt_Shipment_FuelSurcharge.MaxLength = 250
        Me.Txt_Shipment_FuelSurcharge.Name = "Txt_Shipment_FuelSurcharge"
        Me.Txt_Shipment_FuelSurcharge.Size = New System.Drawing.Size(163, 27)
        Me.Txt_Shipment_FuelSurcharge.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label15.Location = New System.Drawing.Point(4, 139)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 20)
        Me.Label15.TabIndex = 13008
        Me.Label15.Text = "GST"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label16.Location = New System.Drawing.Point(4, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 20)
        Me.Label16.TabIndex = 13009
        Me.Label16.Text = "Return Chg."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label17.Location = New System.Drawing.Point(4, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 20)
        Me.Label17.TabIndex = 5000
        Me.Label17.Text = "To Weight"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(4, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 20)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Delivery Chg."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Location = New System.Drawing.Point(4, 106)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 20)
        Me.Label21.TabIndex = 13007
        Me.Label21.Text = "Fuel Surcharge"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Shipment_FromWt
        '
        Me.Txt_Shipment_FromWt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Shipment_FromWt.Location = New System.Drawing.Point(144, 4)
        Me.Txt_Shipment_FromWt.MaxLength = 50
        Me.Txt_Shipment_FromWt.Name = "Txt_Shipment_FromWt"
        Me.Txt_Shipment_FromWt.Size = New System.Drawing.Size(163, 27)
        Me.Txt_Shipment_FromWt.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label23.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Location = New System.Drawing.Point(4, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(94, 20)
        Me.Label23.TabIndex = 13012
        Me.Label23.Text = "From Weight"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Shipment_ToWt
        '
        Me.Txt_Shipment_ToWt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Shipment_ToWt.Location = New System.Drawing.Point(144, 37)
        Me.Txt_Shipment_ToWt.MaxLength = 250
        Me.Txt_Shipment_ToWt.Name = "Txt_Shipment_ToWt"
        Me.Txt_Shipment_ToWt.Size = New System.Drawing.Size(163, 27)
        Me.Txt_Shipment_ToWt.TabIndex = 2
        '
        'Txt_Shipment_DeliveryChg
        '
        Me.Txt_Shipment_DeliveryChg.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Shipment_DeliveryChg.Location = New System.Drawing.Point(144, 70)
        Me.Txt_Shipment_DeliveryChg.MaxLength = 250
        Me.Txt_Shipment_DeliveryChg.Name = "Txt_Shipment_DeliveryChg"
        Me.Txt_Shipment_DeliveryChg.Size = New System.Drawing.Size(163, 27)
        Me.Txt_Shipment_DeliveryChg.TabIndex = 3
        '
        'Txt_Shipment_ReturnChg
        '
        Me.Txt_Shipment_ReturnChg.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Shipment_ReturnChg.Location = New System.Drawing.Point(144, 170)
        Me.Txt_Shipment_ReturnChg.MaxLength = 250
        Me.Txt_Shipment_ReturnChg.Name = "Txt_Shipment_ReturnChg"
        Me.Txt_Shipment_ReturnChg.Size = New System.Drawing.Size(163, 27)
        Me.Txt_Shipment_ReturnChg.TabIndex = 6
        '
        'Panel_OB
        '
        Me.Panel_OB.BackColor = System.Drawing.Color.White
        Me.Panel_OB.Controls.Add(Me.Grd_CoaOpening)
        Me.Panel_OB.Controls.Add(Me.Tb_OpenBal)
        Me.Panel_OB.Location = New System.Drawing.Point(2140, 3)
        Me.Panel_OB.Name = "Panel_OB"
        Me.Panel_OB.Size = New System.Drawing.Size(437, 183)
        Me.Panel_OB.TabIndex = 7
        '
        'Grd_CoaOpening
        '
        Me.Grd_CoaOpening.AllowUserToAddRows = False
        Me.Grd_CoaOpening.AllowUserToDeleteRows = False
        Me.Grd_CoaOpening.AllowUserToResizeColumns = False
        Me.Grd_CoaOpening.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_CoaOpening.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_CoaOpening.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_CoaOpening.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_CoaOpening.Location = New System.Drawing.Point(3, 28)
        Me.Grd_CoaOpening.MultiSelect = False
        Me.Grd_CoaOpening.Name = "Grd_CoaOpening"
        Me.Grd_CoaOpening.ReadOnly = True
        Me.Grd_CoaOpening.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_CoaOpening.Size = New System.Drawing.Size(431, 152)
        Me.Grd_CoaOpening.TabIndex = 11
        '
        'Tb_OpenBal
        '
        Me.Tb_OpenBal.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_OpenBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_OpenBal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_OpenBal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddCoaOpeningD, Me.Tb_DeleteCoaOpeningD, Me.Tb_EditCoaOpeningD})
        Me.Tb_OpenBal.Location = New System.Drawing.Point(3, 0)
        Me.Tb_OpenBal.Name = "Tb_OpenBal"
        Me.Tb_OpenBal.Size = New System.Drawing.Size(114, 25)
        Me.Tb_OpenBal.TabIndex = 7
        Me.Tb_OpenBal.Text = "ToolStrip3"
        '
        'Tb_AddCoaOpeningD
        '
        Me.Tb_AddCoaOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_AddCoaOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddCoaOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddCoaOpeningD.Image = CType(resources.GetObject("Tb_AddCoaOpeningD.Image"), System.Drawing.Image)
        Me.Tb_AddCoaOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddCoaOpeningD.Name = "Tb_AddCoaOpeningD"
        Me.Tb_AddCoaOpeningD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddCoaOpeningD.Text = "&Add"
        '
        'Tb_DeleteCoaOpeningD
        '
        Me.Tb_DeleteCoaOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_DeleteCoaOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteCoaOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteCoaOpeningD.Image = CType(resources.GetObject("Tb_DeleteCoaOpeningD.Image"), System.Drawing.Image)
        Me.Tb_DeleteCoaOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteCoaOpeningD.Name = "Tb_DeleteCoaOpeningD"
        Me.Tb_DeleteCoaOpeningD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteCoaOpeningD.Text = "&Delete"
        '
        'Tb_EditCoaOpeningD
        '
        Me.Tb_EditCoaOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_EditCoaOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditCoaOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditCoaOpeningD.Image = CType(resources.GetObject("Tb_EditCoaOpeningD.Image"), System.Drawing.Image)
        Me.Tb_EditCoaOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditCoaOpeningD.Name = "Tb_EditCoaOpeningD"
        Me.Tb_EditCoaOpeningD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditCoaOpeningD.Text = "&Edit"
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(2140, 192)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(302, 158)
        Me.Panel_Pics.TabIndex = 6
        '
        'Tb_Pics
        '
        Me.Tb_Pics.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Pics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Pics.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Pics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_PicsAdd, Me.Tb_PicsDelete, Me.Tb_PicsDownload})
        Me.Tb_Pics.Location = New System.Drawing.Point(150, 4)
        Me.Tb_Pics.Name = "Tb_Pics"
        Me.Tb_Pics.Size = New System.Drawing.Size(149, 25)
        Me.Tb_Pics.TabIndex = 5007
        Me.Tb_Pics.Text = "ToolStrip3"
        '
        'Tb_PicsAdd
        '
        Me.Tb_PicsAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsAdd.Image = CType(resources.GetObject("Tb_PicsAdd.Image"), System.Drawing.Image)
        Me.Tb_PicsAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsAdd.Name = "Tb_PicsAdd"
        Me.Tb_PicsAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_PicsAdd.Text = "Add"
        '
        'Tb_PicsDelete
        '
        Me.Tb_PicsDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsDelete.Image = CType(resources.GetObject("Tb_PicsDelete.Image"), System.Drawing.Image)
        Me.Tb_PicsDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsDelete.Name = "Tb_PicsDelete"
        Me.Tb_PicsDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_PicsDelete.Text = "Delete"
        '
        'Tb_PicsDownload
        '
        Me.Tb_PicsDownload.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsDownload.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsDownload.Image = CType(resources.GetObject("Tb_PicsDownload.Image"), System.Drawing.Image)
        Me.Tb_PicsDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsDownload.Name = "Tb_PicsDownload"
        Me.Tb_PicsDownload.Size = New System.Drawing.Size(67, 22)
        Me.Tb_PicsDownload.Text = "Download"
        '
        'Grd_Pics
        '
        Me.Grd_Pics.AllowUserToAddRows = False
        Me.Grd_Pics.AllowUserToDeleteRows = False
        Me.Grd_Pics.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Pics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Pics.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Pics.Location = New System.Drawing.Point(3, 32)
        Me.Grd_Pics.MultiSelect = False
        Me.Grd_Pics.Name = "Grd_Pics"
        Me.Grd_Pics.ReadOnly = True
        Me.Grd_Pics.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Pics.Size = New System.Drawing.Size(296, 121)
        Me.Grd_Pics.TabIndex = 5006
        '
        'Lbl_Pics
        '
        Me.Lbl_Pics.BackColor = System.Drawing.Color.Gold
        Me.Lbl_Pics.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Pics.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Pics.Location = New System.Drawing.Point(4, 5)
        Me.Lbl_Pics.Name = "Lbl_Pics"
        Me.Lbl_Pics.Size = New System.Drawing.Size(295, 24)
        Me.Lbl_Pics.TabIndex = 5008
        Me.Lbl_Pics.Text = "Attachments"
        Me.Lbl_Pics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_Discounts
        '
        Me.Tab_Discounts.Controls.Add(Me.Panel_Discounts)
        Me.Tab_Discounts.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Discounts.Name = "Tab_Discounts"
        Me.Tab_Discounts.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_Discounts.TabIndex = 10
        Me.Tab_Discounts.Text = "Discounts"
        Me.Tab_Discounts.UseVisualStyleBackColor = True
        '
        'Panel_Discounts
        '
        Me.Panel_Discounts.BackColor = System.Drawing.Color.White
        Me.Panel_Discounts.Controls.Add(Me.Lbl_PartyNameAddressDiscounts)
        Me.Panel_Discounts.Controls.Add(Me.Grd_Discounts)
        Me.Panel_Discounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Discounts.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Discounts.Name = "Panel_Discounts"
        Me.Panel_Discounts.Size = New System.Drawing.Size(1919, 880)
        Me.Panel_Discounts.TabIndex = 31
        '
        'Lbl_PartyNameAddressDiscounts
        '
        Me.Lbl_PartyNameAddressDiscounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressDiscounts.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressDiscounts.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressDiscounts.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressDiscounts.Location = New System.Drawing.Point(8, 3)
        Me.Lbl_PartyNameAddressDiscounts.Name = "Lbl_PartyNameAddressDiscounts"
        Me.Lbl_PartyNameAddressDiscounts.Size = New System.Drawing.Size(1906, 20)
        Me.Lbl_PartyNameAddressDiscounts.TabIndex = 5001
        Me.Lbl_PartyNameAddressDiscounts.Text = "Lbl_PartyNameAddressDiscounts"
        Me.Lbl_PartyNameAddressDiscounts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_Discounts
        '
        Me.Grd_Discounts.AllowUserToAddRows = False
        Me.Grd_Discounts.AllowUserToDeleteRows = False
        Me.Grd_Discounts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Discounts.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Discounts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Discounts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Discounts.Location = New System.Drawing.Point(6, 49)
        Me.Grd_Discounts.MultiSelect = False
        Me.Grd_Discounts.Name = "Grd_Discounts"
        Me.Grd_Discounts.ReadOnly = True
        Me.Grd_Discounts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Discounts.Size = New System.Drawing.Size(1908, 828)
        Me.Grd_Discounts.TabIndex = 17
        '
        'Tab_Jobs
        '
        Me.Tab_Jobs.Controls.Add(Me.Grd_JobParameters)
        Me.Tab_Jobs.Controls.Add(Me.Cmd_RefreshJobs)
        Me.Tab_Jobs.Controls.Add(Me.Tb_Jobs)
        Me.Tab_Jobs.Controls.Add(Me.Label1)
        Me.Tab_Jobs.Controls.Add(Me.Lbl_PartyNameAddressJobs)
        Me.Tab_Jobs.Controls.Add(Me.Tvw_Jobs)
        Me.Tab_Jobs.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Jobs.Name = "Tab_Jobs"
        Me.Tab_Jobs.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_Jobs.TabIndex = 9
        Me.Tab_Jobs.Text = "Jobs"
        Me.Tab_Jobs.UseVisualStyleBackColor = True
        '
        'Grd_JobParameters
        '
        Me.Grd_JobParameters.AllowUserToAddRows = False
        Me.Grd_JobParameters.AllowUserToDeleteRows = False
        Me.Grd_JobParameters.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_JobParameters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_JobParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_JobParameters.Location = New System.Drawing.Point(284, 54)
        Me.Grd_JobParameters.MultiSelect = False
        Me.Grd_JobParameters.Name = "Grd_JobParameters"
        Me.Grd_JobParameters.ReadOnly = True
        Me.Grd_JobParameters.RowTemplate.Height = 32
        Me.Grd_JobParameters.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_JobParameters.Size = New System.Drawing.Size(984, 511)
        Me.Grd_JobParameters.TabIndex = 5009
        '
        'Cmd_RefreshJobs
        '
        Me.Cmd_RefreshJobs.AutoSize = True
        Me.Cmd_RefreshJobs.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_RefreshJobs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RefreshJobs.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RefreshJobs.ForeColor = System.Drawing.Color.White
        Me.Cmd_RefreshJobs.Location = New System.Drawing.Point(200, 54)
        Me.Cmd_RefreshJobs.Name = "Cmd_RefreshJobs"
        Me.Cmd_RefreshJobs.Size = New System.Drawing.Size(78, 33)
        Me.Cmd_RefreshJobs.TabIndex = 5008
        Me.Cmd_RefreshJobs.Text = "&Refresh"
        Me.Cmd_RefreshJobs.UseVisualStyleBackColor = False
        '
        'Tb_Jobs
        '
        Me.Tb_Jobs.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Jobs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Jobs.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Jobs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_JobsAdd, Me.Tb_JobsDelete})
        Me.Tb_Jobs.Location = New System.Drawing.Point(166, 29)
        Me.Tb_Jobs.Name = "Tb_Jobs"
        Me.Tb_Jobs.Size = New System.Drawing.Size(82, 25)
        Me.Tb_Jobs.TabIndex = 5007
        Me.Tb_Jobs.Text = "ToolStrip3"
        '
        'Tb_JobsAdd
        '
        Me.Tb_JobsAdd.BackColor = System.Drawing.Color.Gray
        Me.Tb_JobsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_JobsAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_JobsAdd.Image = CType(resources.GetObject("Tb_JobsAdd.Image"), System.Drawing.Image)
        Me.Tb_JobsAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_JobsAdd.Name = "Tb_JobsAdd"
        Me.Tb_JobsAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_JobsAdd.Text = "&Add"
        '
        'Tb_JobsDelete
        '
        Me.Tb_JobsDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_JobsDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_JobsDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_JobsDelete.Image = CType(resources.GetObject("Tb_JobsDelete.Image"), System.Drawing.Image)
        Me.Tb_JobsDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_JobsDelete.Name = "Tb_JobsDelete"
        Me.Tb_JobsDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_JobsDelete.Text = "&Delete"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gold
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(3, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 22)
        Me.Label1.TabIndex = 5006
        Me.Label1.Text = "Job(s) Details"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PartyNameAddressJobs
        '
        Me.Lbl_PartyNameAddressJobs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressJobs.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressJobs.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressJobs.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressJobs.Location = New System.Drawing.Point(3, 5)
        Me.Lbl_PartyNameAddressJobs.Name = "Lbl_PartyNameAddressJobs"
        Me.Lbl_PartyNameAddressJobs.Size = New System.Drawing.Size(1808, 20)
        Me.Lbl_PartyNameAddressJobs.TabIndex = 5005
        Me.Lbl_PartyNameAddressJobs.Text = "Lbl_PartyNameAddressJobs"
        Me.Lbl_PartyNameAddressJobs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tvw_Jobs
        '
        Me.Tvw_Jobs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tvw_Jobs.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_Jobs.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_Jobs.Location = New System.Drawing.Point(3, 54)
        Me.Tvw_Jobs.Name = "Tvw_Jobs"
        Me.Tvw_Jobs.Size = New System.Drawing.Size(275, 606)
        Me.Tvw_Jobs.TabIndex = 7
        '
        'Tab_OtherDetails
        '
        Me.Tab_OtherDetails.BackColor = System.Drawing.Color.White
        Me.Tab_OtherDetails.Controls.Add(Me.Lbl_Nominee)
        Me.Tab_OtherDetails.Controls.Add(Me.Tlp_Nominee)
        Me.Tab_OtherDetails.Controls.Add(Me.Lbl_PartyNameAddressOtherDetails)
        Me.Tab_OtherDetails.Controls.Add(Me.Tb_FamilyMembers)
        Me.Tab_OtherDetails.Controls.Add(Me.Grd_FamilyMembers)
        Me.Tab_OtherDetails.Controls.Add(Me.Lbl_FamilyMembers)
        Me.Tab_OtherDetails.Location = New System.Drawing.Point(4, 34)
        Me.Tab_OtherDetails.Name = "Tab_OtherDetails"
        Me.Tab_OtherDetails.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_OtherDetails.TabIndex = 7
        Me.Tab_OtherDetails.Text = "Other Details"
        Me.Tab_OtherDetails.UseVisualStyleBackColor = True
        '
        'Lbl_Nominee
        '
        Me.Lbl_Nominee.BackColor = System.Drawing.Color.Gold
        Me.Lbl_Nominee.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Nominee.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Nominee.Location = New System.Drawing.Point(312, 32)
        Me.Lbl_Nominee.Name = "Lbl_Nominee"
        Me.Lbl_Nominee.Size = New System.Drawing.Size(477, 22)
        Me.Lbl_Nominee.TabIndex = 5007
        Me.Lbl_Nominee.Text = "Nominee Details"
        Me.Lbl_Nominee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_Nominee
        '
        Me.Tlp_Nominee.AutoSize = True
        Me.Tlp_Nominee.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Nominee.BackColor = System.Drawing.Color.White
        Me.Tlp_Nominee.ColumnCount = 2
        Me.Tlp_Nominee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Nominee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeName, 1, 0)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeName, 0, 0)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeCNIC, 0, 1)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeCNIC, 1, 1)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeContactRes, 0, 2)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeContactRes, 1, 2)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeContactOff, 1, 3)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeCell, 1, 4)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeEmail, 1, 5)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeContactOff, 0, 3)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeCell, 0, 4)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeEmail, 0, 5)
        Me.Tlp_Nominee.Location = New System.Drawing.Point(311, 61)
        Me.Tlp_Nominee.Name = "Tlp_Nominee"
        Me.Tlp_Nominee.RowCount = 6
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Nominee.Size = New System.Drawing.Size(479, 192)
        Me.Tlp_Nominee.TabIndex = 5006
        '
        'Txt_NomineeName
        '
        Me.Txt_NomineeName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeName.Location = New System.Drawing.Point(192, 3)
        Me.Txt_NomineeName.Name = "Txt_NomineeName"
        Me.Txt_NomineeName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_NomineeName.TabIndex = 0
        '
        'Lbl_NomineeName
        '
        Me.Lbl_NomineeName.AutoSize = True
        Me.Lbl_NomineeName.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeName.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NomineeName.Name = "Lbl_NomineeName"
        Me.Lbl_NomineeName.Size = New System.Drawing.Size(49, 20)
        Me.Lbl_NomineeName.TabIndex = 5001
        Me.Lbl_NomineeName.Text = "Name"
        Me.Lbl_NomineeName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NomineeCNIC
        '
        Me.Lbl_NomineeCNIC.AutoSize = True
        Me.Lbl_NomineeCNIC.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeCNIC.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeCNIC.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_NomineeCNIC.Name = "Lbl_NomineeCNIC"
        Me.Lbl_NomineeCNIC.Size = New System.Drawing.Size(55, 20)
        Me.Lbl_NomineeCNIC.TabIndex = 5000
        Me.Lbl_NomineeCNIC.Text = "CNIC #"
        Me.Lbl_NomineeCNIC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NomineeCNIC
        '
        Me.Txt_NomineeCNIC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeCNIC.Location = New System.Drawing.Point(192, 35)
        Me.Txt_NomineeCNIC.Name = "Txt_NomineeCNIC"
        Me.Txt_NomineeCNIC.Size = New System.Drawing.Size(282, 27)
        Me.Txt_NomineeCNIC.TabIndex = 0
        '
        'Lbl_NomineeContactRes
        '
        Me.Lbl_NomineeContactRes.AutoSize = True
        Me.Lbl_NomineeContactRes.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeContactRes.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeContactRes.Location = New System.Drawing.Point(3, 64)
        Me.Lbl_NomineeContactRes.Name = "Lbl_NomineeContactRes"
        Me.Lbl_NomineeContactRes.Size = New System.Drawing.Size(160, 20)
        Me.Lbl_NomineeContactRes.TabIndex = 13011
        Me.Lbl_NomineeContactRes.Text = "Contact # (Residential)"
        Me.Lbl_NomineeContactRes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NomineeContactRes
        '
        Me.Txt_NomineeContactRes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeContactRes.Location = New System.Drawing.Point(192, 67)
        Me.Txt_NomineeContactRes.Name = "Txt_NomineeContactRes"
        Me.Txt_NomineeContactRes.Size = New System.Drawing.Size(281, 27)
        Me.Txt_NomineeContactRes.TabIndex = 2
        '
        'Txt_NomineeContactOff
        '
        Me.Txt_NomineeContactOff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeContactOff.Location = New System.Drawing.Point(192, 99)
        Me.Txt_NomineeContactOff.MaxLength = 11
        Me.Txt_NomineeContactOff.Name = "Txt_NomineeContactOff"
        Me.Txt_NomineeContactOff.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NomineeContactOff.TabIndex = 4
        '
        'Txt_NomineeCell
        '
        Me.Txt_NomineeCell.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeCell.Location = New System.Drawing.Point(192, 131)
        Me.Txt_NomineeCell.MaxLength = 15
        Me.Txt_NomineeCell.Name = "Txt_NomineeCell"
        Me.Txt_NomineeCell.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NomineeCell.TabIndex = 5
        '
        'Txt_NomineeEmail
        '
        Me.Txt_NomineeEmail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeEmail.Location = New System.Drawing.Point(192, 163)
        Me.Txt_NomineeEmail.MaxLength = 250
        Me.Txt_NomineeEmail.Name = "Txt_NomineeEmail"
        Me.Txt_NomineeEmail.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NomineeEmail.TabIndex = 6
        '
        'Lbl_NomineeContactOff
        '
        Me.Lbl_NomineeContactOff.AutoSize = True
        Me.Lbl_NomineeContactOff.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeContactOff.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeContactOff.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_NomineeContactOff.Name = "Lbl_NomineeContactOff"
        Me.Lbl_NomineeContactOff.Size = New System.Drawing.Size(127, 20)
        Me.Lbl_NomineeContactOff.TabIndex = 13008
        Me.Lbl_NomineeContactOff.Text = "Contact # (Office)"
        Me.Lbl_NomineeContactOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NomineeCell
        '
        Me.Lbl_NomineeCell.AutoSize = True
        Me.Lbl_NomineeCell.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeCell.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeCell.Location = New System.Drawing.Point(3, 128)
        Me.Lbl_NomineeCell.Name = "Lbl_NomineeCell"
        Me.Lbl_NomineeCell.Size = New System.Drawing.Size(69, 20)
        Me.Lbl_NomineeCell.TabIndex = 13007
        Me.Lbl_NomineeCell.Text = "Mobile #"
        Me.Lbl_NomineeCell.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NomineeEmail
        '
        Me.Lbl_NomineeEmail.AutoSize = True
        Me.Lbl_NomineeEmail.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeEmail.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeEmail.Location = New System.Drawing.Point(3, 160)
        Me.Lbl_NomineeEmail.Name = "Lbl_NomineeEmail"
        Me.Lbl_NomineeEmail.Size = New System.Drawing.Size(46, 20)
        Me.Lbl_NomineeEmail.TabIndex = 13010
        Me.Lbl_NomineeEmail.Text = "Email"
        Me.Lbl_NomineeEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PartyNameAddressOtherDetails
        '
        Me.Lbl_PartyNameAddressOtherDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressOtherDetails.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressOtherDetails.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressOtherDetails.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressOtherDetails.Location = New System.Drawing.Point(10, 6)
        Me.Lbl_PartyNameAddressOtherDetails.Name = "Lbl_PartyNameAddressOtherDetails"
        Me.Lbl_PartyNameAddressOtherDetails.Size = New System.Drawing.Size(1346, 20)
        Me.Lbl_PartyNameAddressOtherDetails.TabIndex = 5004
        Me.Lbl_PartyNameAddressOtherDetails.Text = "Lbl_PartyNameAddressOtherDetails"
        Me.Lbl_PartyNameAddressOtherDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_FamilyMembers
        '
        Me.Tb_FamilyMembers.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_FamilyMembers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_FamilyMembers.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_FamilyMembers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_FamilyMembersAdd, Me.Tb_FamilyMembersDelete, Me.Tb_FamilyMembersEdit})
        Me.Tb_FamilyMembers.Location = New System.Drawing.Point(194, 31)
        Me.Tb_FamilyMembers.Name = "Tb_FamilyMembers"
        Me.Tb_FamilyMembers.Size = New System.Drawing.Size(114, 25)
        Me.Tb_FamilyMembers.TabIndex = 5003
        Me.Tb_FamilyMembers.Text = "ToolStrip3"
        '
        'Tb_FamilyMembersAdd
        '
        Me.Tb_FamilyMembersAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_FamilyMembersAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FamilyMembersAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_FamilyMembersAdd.Image = CType(resources.GetObject("Tb_FamilyMembersAdd.Image"), System.Drawing.Image)
        Me.Tb_FamilyMembersAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FamilyMembersAdd.Name = "Tb_FamilyMembersAdd"
        Me.Tb_FamilyMembersAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_FamilyMembersAdd.Text = "&Add"
        '
        'Tb_FamilyMembersDelete
        '
        Me.Tb_FamilyMembersDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_FamilyMembersDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FamilyMembersDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_FamilyMembersDelete.Image = CType(resources.GetObject("Tb_FamilyMembersDelete.Image"), System.Drawing.Image)
        Me.Tb_FamilyMembersDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FamilyMembersDelete.Name = "Tb_FamilyMembersDelete"
        Me.Tb_FamilyMembersDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_FamilyMembersDelete.Text = "&Delete"
        '
        'Tb_FamilyMembersEdit
        '
        Me.Tb_FamilyMembersEdit.BackColor = System.Drawing.Color.DimGray
        Me.Tb_FamilyMembersEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FamilyMembersEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_FamilyMembersEdit.Image = CType(resources.GetObject("Tb_FamilyMembersEdit.Image"), System.Drawing.Image)
        Me.Tb_FamilyMembersEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FamilyMembersEdit.Name = "Tb_FamilyMembersEdit"
        Me.Tb_FamilyMembersEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_FamilyMembersEdit.Text = "&Edit"
        '
        'Grd_FamilyMembers
        '
        Me.Grd_FamilyMembers.AllowUserToAddRows = False
        Me.Grd_FamilyMembers.AllowUserToDeleteRows = False
        Me.Grd_FamilyMembers.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_FamilyMembers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_FamilyMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_FamilyMembers.Location = New System.Drawing.Point(9, 59)
        Me.Grd_FamilyMembers.MultiSelect = False
        Me.Grd_FamilyMembers.Name = "Grd_FamilyMembers"
        Me.Grd_FamilyMembers.ReadOnly = True
        Me.Grd_FamilyMembers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_FamilyMembers.Size = New System.Drawing.Size(296, 194)
        Me.Grd_FamilyMembers.TabIndex = 5002
        '
        'Lbl_FamilyMembers
        '
        Me.Lbl_FamilyMembers.BackColor = System.Drawing.Color.Gold
    End Sub

End Class
