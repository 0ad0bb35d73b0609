Partial Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'SlcMultiCombo_ConsigneeCountry
        '
        Me.SlcMultiCombo_ConsigneeCountry.TabIndex = 14
        '
        'Txt_ConsigneeProvince
        '
        Me.Txt_ConsigneeProvince.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ConsigneeProvince.AutoSize = True
        Me.Txt_ConsigneeProvince.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ConsigneeProvince.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ConsigneeProvince.Location = New System.Drawing.Point(173, 199)
        Me.Txt_ConsigneeProvince.Name = "Txt_ConsigneeProvince"
        Me.Txt_ConsigneeProvince.Size = New System.Drawing.Size(15, 20)
        Me.Txt_ConsigneeProvince.TabIndex = 13020
        Me.Txt_ConsigneeProvince.Text = "-"
        Me.Txt_ConsigneeProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label40.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label40.Location = New System.Drawing.Point(3, 231)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(133, 20)
        Me.Label40.TabIndex = 13018
        Me.Label40.Text = "Consignee Country"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label60.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label60.Location = New System.Drawing.Point(3, 199)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(138, 20)
        Me.Label60.TabIndex = 13017
        Me.Label60.Text = "Consignee Province"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ConsigneePhone
        '
        Me.Txt_ConsigneePhone.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConsigneePhone.Location = New System.Drawing.Point(173, 67)
        Me.Txt_ConsigneePhone.MaxLength = 250
        Me.Txt_ConsigneePhone.Name = "Txt_ConsigneePhone"
        Me.Txt_ConsigneePhone.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ConsigneePhone.TabIndex = 10
        '
        'Txt_ConsigneeEmail
        '
        Me.Txt_ConsigneeEmail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConsigneeEmail.Location = New System.Drawing.Point(173, 35)
        Me.Txt_ConsigneeEmail.MaxLength = 250
        Me.Txt_ConsigneeEmail.Name = "Txt_ConsigneeEmail"
        Me.Txt_ConsigneeEmail.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ConsigneeEmail.TabIndex = 9
        '
        'Txt_ConsigneeName
        '
        Me.Txt_ConsigneeName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConsigneeName.Location = New System.Drawing.Point(173, 3)
        Me.Txt_ConsigneeName.MaxLength = 250
        Me.Txt_ConsigneeName.Name = "Txt_ConsigneeName"
        Me.Txt_ConsigneeName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ConsigneeName.TabIndex = 8
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label24.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label24.Location = New System.Drawing.Point(3, 70)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(123, 20)
        Me.Label24.TabIndex = 13015
        Me.Label24.Text = "Consignee Phone"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label23.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Location = New System.Drawing.Point(3, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 20)
        Me.Label23.TabIndex = 13015
        Me.Label23.Text = "Consignee Email"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label26.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label26.Location = New System.Drawing.Point(3, 167)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 20)
        Me.Label26.TabIndex = 13016
        Me.Label26.Text = "Consignee City"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_CourierDeliveryCharges, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_CourierTrackingId, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label47, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_CourierWeight, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label32, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label31, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 1, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_ShipperTotalCharges, 1, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel23, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel22, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel21, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label61, 0, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_ProductDescription, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label41, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_BookedPacketWeight, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_HotelAmount, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_BookedPacketCollectAmount, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label30, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_PacketId, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label28, 0, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Label21, 0, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_CourierPackingCharges, 1, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.Label59, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel11, 1, 6)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(469, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 16
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(470, 491)
        Me.TableLayoutPanel2.TabIndex = 4
        Me.TableLayoutPanel2.TabStop = True
        '
        'Txt_CourierDeliveryCharges
        '
        Me.Txt_CourierDeliveryCharges.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierDeliveryCharges.Location = New System.Drawing.Point(183, 317)
        Me.Txt_CourierDeliveryCharges.MaxLength = 250
        Me.Txt_CourierDeliveryCharges.Name = "Txt_CourierDeliveryCharges"
        Me.Txt_CourierDeliveryCharges.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierDeliveryCharges.TabIndex = 12
        Me.Txt_CourierDeliveryCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierTrackingId
        '
        Me.Txt_CourierTrackingId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierTrackingId.Location = New System.Drawing.Point(183, 69)
        Me.Txt_CourierTrackingId.MaxLength = 250
        Me.Txt_CourierTrackingId.Name = "Txt_CourierTrackingId"
        Me.Txt_CourierTrackingId.Size = New System.Drawing.Size(217, 27)
        Me.Txt_CourierTrackingId.TabIndex = 2
        '
        'Label47
        '
        Me.Label47.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label47.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label47.Location = New System.Drawing.Point(3, 72)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(133, 20)
        Me.Label47.TabIndex = 13018
        Me.Label47.Text = "Courier Tracking Id"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CourierWeight
        '
        Me.Txt_CourierWeight.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierWeight.Location = New System.Drawing.Point(183, 167)
        Me.Txt_CourierWeight.MaxLength = 250
        Me.Txt_CourierWeight.Name = "Txt_CourierWeight"
        Me.Txt_CourierWeight.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierWeight.TabIndex = 1
        Me.Txt_CourierWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label32.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label32.Location = New System.Drawing.Point(3, 245)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(136, 20)
        Me.Label32.TabIndex = 13019
        Me.Label32.Text = "Pcs / Standard Chg."
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label31.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label31.Location = New System.Drawing.Point(3, 170)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(143, 20)
        Me.Label31.TabIndex = 13018
        Me.Label31.Text = "Courier Weight (Kg.)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_ShipperBalance, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_ShipperBalanceDebitCredit, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(183, 455)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(205, 33)
        Me.TableLayoutPanel4.TabIndex = 18
        Me.TableLayoutPanel4.TabStop = True
        '
        'Txt_ShipperBalance
        '
        Me.Txt_ShipperBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ShipperBalance.Location = New System.Drawing.Point(3, 3)
        Me.Txt_ShipperBalance.MaxLength = 250
        Me.Txt_ShipperBalance.Name = "Txt_ShipperBalance"
        Me.Txt_ShipperBalance.Size = New System.Drawing.Size(89, 27)
        Me.Txt_ShipperBalance.TabIndex = 0
        Me.Txt_ShipperBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_ShipperBalanceDebitCredit
        '
        Me.Txt_ShipperBalanceDebitCredit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ShipperBalanceDebitCredit.AutoSize = True
        Me.Txt_ShipperBalanceDebitCredit.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ShipperBalanceDebitCredit.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ShipperBalanceDebitCredit.Location = New System.Drawing.Point(98, 6)
        Me.Txt_ShipperBalanceDebitCredit.Name = "Txt_ShipperBalanceDebitCredit"
        Me.Txt_ShipperBalanceDebitCredit.Size = New System.Drawing.Size(92, 20)
        Me.Txt_ShipperBalanceDebitCredit.TabIndex = 13019
        Me.Txt_ShipperBalanceDebitCredit.Text = "Debit/Credit"
        Me.Txt_ShipperBalanceDebitCredit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ShipperTotalCharges
        '
        Me.Txt_ShipperTotalCharges.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ShipperTotalCharges.Location = New System.Drawing.Point(183, 422)
        Me.Txt_ShipperTotalCharges.MaxLength = 250
        Me.Txt_ShipperTotalCharges.Name = "Txt_ShipperTotalCharges"
        Me.Txt_ShipperTotalCharges.Size = New System.Drawing.Size(89, 27)
        Me.Txt_ShipperTotalCharges.TabIndex = 18
        Me.Txt_ShipperTotalCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.AutoSize = True
        Me.TableLayoutPanel23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel23.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel23.ColumnCount = 3
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel23.Controls.Add(Me.Txt_CourierPickupCount, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.Txt_CourierPerPickupRate, 1, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.Txt_CourierPickupAmount, 2, 0)
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(183, 350)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(284, 33)
        Me.TableLayoutPanel23.TabIndex = 20
        Me.TableLayoutPanel23.TabStop = True
        '
        'Txt_CourierPickupCount
        '
        Me.Txt_CourierPickupCount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierPickupCount.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierPickupCount.MaxLength = 250
        Me.Txt_CourierPickupCount.Name = "Txt_CourierPickupCount"
        Me.Txt_CourierPickupCount.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierPickupCount.TabIndex = 13
        Me.Txt_CourierPickupCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierPerPickupRate
        '
        Me.Txt_CourierPerPickupRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierPerPickupRate.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierPerPickupRate.MaxLength = 250
        Me.Txt_CourierPerPickupRate.Name = "Txt_CourierPerPickupRate"
        Me.Txt_CourierPerPickupRate.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierPerPickupRate.TabIndex = 14
        Me.Txt_CourierPerPickupRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierPickupAmount
        '
        Me.Txt_CourierPickupAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierPickupAmount.Location = New System.Drawing.Point(193, 3)
        Me.Txt_CourierPickupAmount.MaxLength = 250
        Me.Txt_CourierPickupAmount.Name = "Txt_CourierPickupAmount"
        Me.Txt_CourierPickupAmount.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierPickupAmount.TabIndex = 15
        Me.Txt_CourierPickupAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.AutoSize = True
        Me.TableLayoutPanel22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel22.ColumnCount = 2
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel22.Controls.Add(Me.Txt_Pieces, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Txt_CourierStandardCharges, 1, 0)
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(183, 239)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(190, 33)
        Me.TableLayoutPanel22.TabIndex = 20
        Me.TableLayoutPanel22.TabStop = True
        '
        'Txt_Pieces
        '
        Me.Txt_Pieces.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Pieces.Location = New System.Drawing.Point(3, 3)
        Me.Txt_Pieces.MaxLength = 250
        Me.Txt_Pieces.Name = "Txt_Pieces"
        Me.Txt_Pieces.Size = New System.Drawing.Size(89, 27)
        Me.Txt_Pieces.TabIndex = 8
        Me.Txt_Pieces.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CourierStandardCharges
        '
        Me.Txt_CourierStandardCharges.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierStandardCharges.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierStandardCharges.MaxLength = 250
        Me.Txt_CourierStandardCharges.Name = "Txt_CourierStandardCharges"
        Me.Txt_CourierStandardCharges.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierStandardCharges.TabIndex = 9
        Me.Txt_CourierStandardCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.AutoSize = True
        Me.TableLayoutPanel21.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel21.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel21.ColumnCount = 2
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel21.Controls.Add(Me.Txt_CourierTaxValue, 1, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.Txt_CourierTaxPercent, 0, 0)
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(183, 278)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 1
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(190, 33)
        Me.TableLayoutPanel21.TabIndex = 19
        Me.TableLayoutPanel21.TabStop = True
        '
        'Txt_CourierTaxValue
        '
        Me.Txt_CourierTaxValue.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierTaxValue.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierTaxValue.MaxLength = 250
        Me.Txt_CourierTaxValue.Name = "Txt_CourierTaxValue"
        Me.Txt_CourierTaxValue.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierTaxValue.TabIndex = 11
        Me.Txt_CourierTaxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierTaxPercent
        '
        Me.Txt_CourierTaxPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierTaxPercent.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierTaxPercent.MaxLength = 250
        Me.Txt_CourierTaxPercent.Name = "Txt_CourierTaxPercent"
        Me.Txt_CourierTaxPercent.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierTaxPercent.TabIndex = 10
        Me.Txt_CourierTaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label61.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label61.Location = New System.Drawing.Point(3, 425)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(99, 20)
        Me.Label61.TabIndex = 13019
        Me.Label61.Text = "Total Charges"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label37.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label37.Location = New System.Drawing.Point(3, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(140, 20)
        Me.Label37.TabIndex = 13015
        Me.Label37.Text = "Product Description"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ProductDescription
        '
        Me.Txt_ProductDescription.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ProductDescription.Location = New System.Drawing.Point(183, 3)
        Me.Txt_ProductDescription.MaxLength = 250
        Me.Txt_ProductDescription.Name = "Txt_ProductDescription"
        Me.Txt_ProductDescription.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ProductDescription.TabIndex = 3
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label41.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label41.Location = New System.Drawing.Point(3, 138)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(163, 20)
        Me.Label41.TabIndex = 13016
        Me.Label41.Text = "Booked Packet Wt.(Kg.)"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_BookedPacketWeight
        '
        Me.Txt_BookedPacketWeight.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BookedPacketWeight.Location = New System.Drawing.Point(183, 135)
        Me.Txt_BookedPacketWeight.MaxLength = 250
        Me.Txt_BookedPacketWeight.Name = "Txt_BookedPacketWeight"
        Me.Txt_BookedPacketWeight.Size = New System.Drawing.Size(123, 27)
        Me.Txt_BookedPacketWeight.TabIndex = 7
        Me.Txt_BookedPacketWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_BookedPacketCollectAmount
        '
        Me.Txt_BookedPacketCollectAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BookedPacketCollectAmount.Location = New System.Drawing.Point(183, 102)
        Me.Txt_BookedPacketCollectAmount.MaxLength = 250
        Me.Txt_BookedPacketCollectAmount.Name = "Txt_BookedPacketCollectAmount"
        Me.Txt_BookedPacketCollectAmount.Size = New System.Drawing.Size(123, 27)
        Me.Txt_BookedPacketCollectAmount.TabIndex = 6
        Me.Txt_BookedPacketCollectAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label30.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label30.Location = New System.Drawing.Point(3, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 20)
        Me.Label30.TabIndex = 13017
        Me.Label30.Text = "Packet Id"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_PacketId
        '
        Me.Txt_PacketId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PacketId.Location = New System.Drawing.Point(183, 36)
        Me.Txt_PacketId.MaxLength = 250
        Me.Txt_PacketId.Name = "Txt_PacketId"
        Me.Txt_PacketId.Size = New System.Drawing.Size(123, 27)
        Me.Txt_PacketId.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label28.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label28.Location = New System.Drawing.Point(3, 461)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(116, 20)
        Me.Label28.TabIndex = 13018
        Me.Label28.Text = "Shipper Balance"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Location = New System.Drawing.Point(3, 356)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(174, 20)
        Me.Label11.TabIndex = 13018
        Me.Label11.Text = "Pickup Count/@/Amount"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(3, 284)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 20)
        Me.Label7.TabIndex = 13018
        Me.Label7.Text = "Tax (% / Value)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(3, 320)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 13017
        Me.Label5.Text = "Delivery Charges"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Location = New System.Drawing.Point(3, 392)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(116, 20)
        Me.Label21.TabIndex = 13018
        Me.Label21.Text = "Packing Charges"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CourierPackingCharges
        '
        Me.Txt_CourierPackingCharges.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierPackingCharges.Location = New System.Drawing.Point(183, 389)
        Me.Txt_CourierPackingCharges.MaxLength = 250
        Me.Txt_CourierPackingCharges.Name = "Txt_CourierPackingCharges"
        Me.Txt_CourierPackingCharges.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierPackingCharges.TabIndex = 17
        Me.Txt_CourierPackingCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label59.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label59.Location = New System.Drawing.Point(3, 206)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(156, 20)
        Me.Label59.TabIndex = 13018
        Me.Label59.Text = "Courier Wt. Difference"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.AutoSize = True
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.Txt_CourierWtDiff, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Txt_CourierWtShortExcess, 1, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(183, 200)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(205, 33)
        Me.TableLayoutPanel11.TabIndex = 20
        Me.TableLayoutPanel11.TabStop = True
        '
        'Txt_CourierWtDiff
        '
        Me.Txt_CourierWtDiff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierWtDiff.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierWtDiff.MaxLength = 250
        Me.Txt_CourierWtDiff.Name = "Txt_CourierWtDiff"
        Me.Txt_CourierWtDiff.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierWtDiff.TabIndex = 0
        Me.Txt_CourierWtDiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierWtShortExcess
        '
        Me.Txt_CourierWtShortExcess.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CourierWtShortExcess.AutoSize = True
        Me.Txt_CourierWtShortExcess.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CourierWtShortExcess.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CourierWtShortExcess.Location = New System.Drawing.Point(98, 6)
        Me.Txt_CourierWtShortExcess.Name = "Txt_CourierWtShortExcess"
        Me.Txt_CourierWtShortExcess.Size = New System.Drawing.Size(92, 20)
        Me.Txt_CourierWtShortExcess.TabIndex = 13019
        Me.Txt_CourierWtShortExcess.Text = "Short/Excess"
        Me.Txt_CourierWtShortExcess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 181.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 289.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label70, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(469, 500)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(470, 67)
        Me.TableLayoutPanel3.TabIndex = 7
        Me.TableLayoutPanel3.TabStop = True
        '
        'Label70
        '
        Me.Label70.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label70.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label70.Location = New System.Drawing.Point(3, 23)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(65, 20)
        Me.Label70.TabIndex = 13006
        Me.Label70.Text = "Remarks"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_Cost
        '
        Me.Tlp_Cost.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Cost.BackColor = System.Drawing.Color.White
        Me.Tlp_Cost.ColumnCount = 2
        Me.Tlp_Cost.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Cost.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Cost.Controls.Add(Me.TableLayoutPanel12, 1, 1)
        Me.Tlp_Cost.Controls.Add(Me.TableLayoutPanel17, 1, 0)
        Me.Tlp_Cost.Controls.Add(Me.TableLayoutPanel16, 1, 5)
        Me.Tlp_Cost.Controls.Add(Me.TableLayoutPanel15, 1, 4)
        Me.Tlp_Cost.Controls.Add(Me.TableLayoutPanel14, 1, 3)
        Me.Tlp_Cost.Controls.Add(Me.TableLayoutPanel13, 1, 2)
        Me.Tlp_Cost.Controls.Add(Me.TableLayoutPanel10, 1, 7)
        Me.Tlp_Cost.Controls.Add(Me.Label1, 0, 7)
        Me.Tlp_Cost.Controls.Add(Me.Label29, 0, 5)
        Me.Tlp_Cost.Controls.Add(Me.Label35, 0, 4)
        Me.Tlp_Cost.Controls.Add(Me.Label36, 0, 3)
        Me.Tlp_Cost.Controls.Add(Me.Label38, 0, 2)
        Me.Tlp_Cost.Controls.Add(Me.Label39, 0, 1)
        Me.Tlp_Cost.Location = New System.Drawing.Point(945, 3)
        Me.Tlp_Cost.Name = "Tlp_Cost"
        Me.Tlp_Cost.RowCount = 8
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Cost.Size = New System.Drawing.Size(460, 267)
        Me.Tlp_Cost.TabIndex = 5
        Me.Tlp_Cost.TabStop = True
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.AutoSize = True
        Me.TableLayoutPanel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel12.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel12.ColumnCount = 3
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel12.Controls.Add(Me.Txt_CourierCharges01, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Txt_CourierCharges01_Charged, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Txt_CourierCharges01_Diff, 2, 0)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(173, 36)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(284, 33)
        Me.TableLayoutPanel12.TabIndex = 20
        Me.TableLayoutPanel12.TabStop = True
        '
        'Txt_CourierCharges01
        '
        Me.Txt_CourierCharges01.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges01.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierCharges01.MaxLength = 250
        Me.Txt_CourierCharges01.Name = "Txt_CourierCharges01"
        Me.Txt_CourierCharges01.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges01.TabIndex = 3
        Me.Txt_CourierCharges01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges01_Charged
        '
        Me.Txt_CourierCharges01_Charged.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges01_Charged.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierCharges01_Charged.MaxLength = 250
        Me.Txt_CourierCharges01_Charged.Name = "Txt_CourierCharges01_Charged"
        Me.Txt_CourierCharges01_Charged.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges01_Charged.TabIndex = 21
        Me.Txt_CourierCharges01_Charged.TabStop = False
        Me.Txt_CourierCharges01_Charged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierCharges01_Diff
        '
        Me.Txt_CourierCharges01_Diff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierCharges01_Diff.Location = New System.Drawing.Point(193, 3)
        Me.Txt_CourierCharges01_Diff.MaxLength = 250
        Me.Txt_CourierCharges01_Diff.Name = "Txt_CourierCharges01_Diff"
        Me.Txt_CourierCharges01_Diff.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierCharges01_Diff.TabIndex = 21
        Me.Txt_CourierCharges01_Diff.TabStop = False
        Me.Txt_CourierCharges01_Diff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.AutoSize = True
        Me.TableLayoutPanel17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel17.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel17.ColumnCount = 3
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel17.Controls.Add(Me.Label48, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label49, 1, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label50, 2, 0)
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(173, 3)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 1
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(284, 27)
        Me.TableLayoutPanel17.TabIndex = 13084
        Me.TableLayoutPanel17.TabStop = True
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.LimeGreen
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(3, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 27)
        Me.Label48.TabIndex = 13083
        Me.Label48.Text = "Calculated"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.LimeGreen
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(98, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(89, 27)
        Me.Label49.TabIndex = 13085
        Me.Label49.Text = "Charged"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LimeGreen
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(193, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(89, 27)
        Me.Label50.TabIndex = 13086
        Me.Label50.Text = "Difference"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.AutoSize = True
        Me.TableLayoutPanel16.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel16.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel16.ColumnCount = 3
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel16.Controls.Add(Me.Txt_CourierChargesTotal, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Txt_CourierChargesTotal_Charged, 1, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Txt_CourierChargesTotal_Diff, 2, 0)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(173, 192)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(284, 33)
        Me.TableLayoutPanel16.TabIndex = 24
        Me.TableLayoutPanel16.TabStop = True
        '
        'Txt_CourierChargesTotal
        '
        Me.Txt_CourierChargesTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierChargesTotal.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierChargesTotal.MaxLength = 250
        Me.Txt_CourierChargesTotal.Name = "Txt_CourierChargesTotal"
        Me.Txt_CourierChargesTotal.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierChargesTotal.TabIndex = 7
        Me.Txt_CourierChargesTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierChargesTotal_Charged
        '
        Me.Txt_CourierChargesTotal_Charged.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierChargesTotal_Charged.Location = New System.Drawing.Point(98, 3)
        Me.Txt_CourierChargesTotal_Charged.MaxLength = 250
        Me.Txt_CourierChargesTotal_Charged.Name = "Txt_CourierChargesTotal_Charged"
        Me.Txt_CourierChargesTotal_Charged.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierChargesTotal_Charged.TabIndex = 21
        Me.Txt_CourierChargesTotal_Charged.TabStop = False
        Me.Txt_CourierChargesTotal_Charged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierChargesTotal_Diff
        '
        Me.Txt_CourierChargesTotal_Diff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierChargesTotal_Diff.Location = New System.Drawing.Point(193, 3)
        Me.Txt_CourierChargesTotal_Diff.MaxLength = 250
        Me.Txt_CourierChargesTotal_Diff.Name = "Txt_CourierChargesTotal_Diff"
        Me.Txt_CourierChargesTotal_Diff.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierChargesTotal_Diff.TabIndex = 21
        Me.Txt_CourierChargesTotal_Diff.TabStop = False
        Me.Txt_CourierChargesTotal_Diff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.AutoSize = True
        Me.TableLayoutPanel15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel15.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel15.ColumnCount = 3
    End Sub
End Class
