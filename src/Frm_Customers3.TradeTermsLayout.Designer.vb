Partial Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 350.0!))
        Me.Tlp_2.Controls.Add(Me.Txt_Memo, 1, 21)
        Me.Tlp_2.Controls.Add(Me.Cmb_PrintHeader, 1, 5)
        Me.Tlp_2.Controls.Add(Me.Lbl_Memo, 0, 21)
        Me.Tlp_2.Controls.Add(Me.Lbl_PrintHeader, 0, 5)
        Me.Tlp_2.Controls.Add(Me.Panel_DeliveryDays, 1, 17)
        Me.Tlp_2.Controls.Add(Me.Txt_ReSaleNumber, 1, 11)
        Me.Tlp_2.Controls.Add(Me.Lbl_ReSaleNumber, 0, 11)
        Me.Tlp_2.Controls.Add(Me.Cmb_HeadCustId, 1, 3)
        Me.Tlp_2.Controls.Add(Me.Lbl_DeliveryDays, 0, 17)
        Me.Tlp_2.Controls.Add(Me.Txt_OurAccountNumber, 1, 16)
        Me.Tlp_2.Controls.Add(Me.Lbl_LicienceExpiry, 0, 8)
        Me.Tlp_2.Controls.Add(Me.Txt_NTN, 1, 9)
        Me.Tlp_2.Controls.Add(Me.Cmb_DeliveryRoute, 1, 18)
        Me.Tlp_2.Controls.Add(Me.Lbl_DeliveryRoute, 0, 18)
        Me.Tlp_2.Controls.Add(Me.Lbl_LeadDays, 0, 15)
        Me.Tlp_2.Controls.Add(Me.Txt_LeadDays, 1, 15)
        Me.Tlp_2.Controls.Add(Me.Cmb_FreightTerms, 1, 14)
        Me.Tlp_2.Controls.Add(Me.Lbl_OurAccountNumber, 0, 16)
        Me.Tlp_2.Controls.Add(Me.Lbl_FreightTerms, 0, 14)
        Me.Tlp_2.Controls.Add(Me.Lbl_HeadCustId, 0, 3)
        Me.Tlp_2.Controls.Add(Me.Label19, 0, 0)
        Me.Tlp_2.Controls.Add(Me.Cmb_Active, 1, 0)
        Me.Tlp_2.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp_2.Controls.Add(Me.Cmb_Default, 1, 1)
        Me.Tlp_2.Controls.Add(Me.Lbl_LetterHead, 0, 2)
        Me.Tlp_2.Controls.Add(Me.Cmb_LetterHead, 1, 2)
        Me.Tlp_2.Controls.Add(Me.Label25, 0, 12)
        Me.Tlp_2.Controls.Add(Me.SlcMultiCombo_Coa, 1, 12)
        Me.Tlp_2.Controls.Add(Me.Lbl_CustomerType, 0, 4)
        Me.Tlp_2.Controls.Add(Me.Cmb_CustomerType, 1, 4)
        Me.Tlp_2.Controls.Add(Me.Lbl_ShowPrevBalInTrans, 0, 13)
        Me.Tlp_2.Controls.Add(Me.Cmb_ShowPrevBalInTrans, 1, 13)
        Me.Tlp_2.Controls.Add(Me.Cmb_BusinessCategory, 1, 6)
        Me.Tlp_2.Controls.Add(Me.Lbl_BusinessCategory, 0, 6)
        Me.Tlp_2.Controls.Add(Me.Lbl_PriceGroup, 0, 19)
        Me.Tlp_2.Controls.Add(Me.Txt_LicienceNumber, 1, 7)
        Me.Tlp_2.Controls.Add(Me.Dt_LicienceExpiry, 1, 8)
        Me.Tlp_2.Controls.Add(Me.Txt_STN, 1, 10)
        Me.Tlp_2.Controls.Add(Me.Lbl_LicienceNumber, 0, 7)
        Me.Tlp_2.Controls.Add(Me.Lbl_STN, 0, 10)
        Me.Tlp_2.Controls.Add(Me.Lbl_NTN, 0, 9)
        Me.Tlp_2.Controls.Add(Me.Lbl_DiscPerPc, 0, 20)
        Me.Tlp_2.Controls.Add(Me.Txt_DiscPerPc, 1, 20)
        Me.Tlp_2.Controls.Add(Me.Cmb_PriceGroup, 1, 19)
        Me.Tlp_2.Location = New System.Drawing.Point(939, 3)
        Me.Tlp_2.Name = "Tlp_2"
        Me.Tlp_2.RowCount = 23
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_2.Size = New System.Drawing.Size(489, 753)
        Me.Tlp_2.TabIndex = 3
        '
        'Txt_Memo
        '
        Me.Txt_Memo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Memo.Location = New System.Drawing.Point(142, 676)
        Me.Txt_Memo.MaxLength = 250
        Me.Txt_Memo.Multiline = True
        Me.Txt_Memo.Name = "Txt_Memo"
        Me.Txt_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Memo.Size = New System.Drawing.Size(282, 54)
        Me.Txt_Memo.TabIndex = 20
        '
        'Cmb_PrintHeader
        '
        Me.Cmb_PrintHeader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PrintHeader.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_PrintHeader.FormattingEnabled = True
        Me.Cmb_PrintHeader.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_PrintHeader.Location = New System.Drawing.Point(142, 163)
        Me.Cmb_PrintHeader.Name = "Cmb_PrintHeader"
        Me.Cmb_PrintHeader.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_PrintHeader.TabIndex = 5
        '
        'Lbl_Memo
        '
        Me.Lbl_Memo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Memo.AutoSize = True
        Me.Lbl_Memo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Memo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Memo.Location = New System.Drawing.Point(3, 693)
        Me.Lbl_Memo.Name = "Lbl_Memo"
        Me.Lbl_Memo.Size = New System.Drawing.Size(52, 20)
        Me.Lbl_Memo.TabIndex = 13007
        Me.Lbl_Memo.Text = "Memo"
        Me.Lbl_Memo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PrintHeader
        '
        Me.Lbl_PrintHeader.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PrintHeader.AutoSize = True
        Me.Lbl_PrintHeader.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PrintHeader.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_PrintHeader.Location = New System.Drawing.Point(3, 166)
        Me.Lbl_PrintHeader.Name = "Lbl_PrintHeader"
        Me.Lbl_PrintHeader.Size = New System.Drawing.Size(92, 20)
        Me.Lbl_PrintHeader.TabIndex = 13064
        Me.Lbl_PrintHeader.Text = "Print Header"
        Me.Lbl_PrintHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_DeliveryDays
        '
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDsunday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDMonday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDsat)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDTuesday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDfri)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDwednesday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDthursday)
        Me.Panel_DeliveryDays.Location = New System.Drawing.Point(142, 547)
        Me.Panel_DeliveryDays.Name = "Panel_DeliveryDays"
        Me.Panel_DeliveryDays.Size = New System.Drawing.Size(344, 26)
        Me.Panel_DeliveryDays.TabIndex = 16
        '
        'chk_DDsunday
        '
        Me.chk_DDsunday.AutoSize = True
        Me.chk_DDsunday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDsunday.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDsunday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDsunday.Location = New System.Drawing.Point(0, 3)
        Me.chk_DDsunday.Name = "chk_DDsunday"
        Me.chk_DDsunday.Size = New System.Drawing.Size(43, 19)
        Me.chk_DDsunday.TabIndex = 0
        Me.chk_DDsunday.Tag = "1"
        Me.chk_DDsunday.Text = "Sun"
        Me.chk_DDsunday.UseVisualStyleBackColor = True
        '
        'chk_DDMonday
        '
        Me.chk_DDMonday.AutoSize = True
        Me.chk_DDMonday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDMonday.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDMonday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDMonday.Location = New System.Drawing.Point(43, 3)
        Me.chk_DDMonday.Name = "chk_DDMonday"
        Me.chk_DDMonday.Size = New System.Drawing.Size(48, 19)
        Me.chk_DDMonday.TabIndex = 1
        Me.chk_DDMonday.Tag = "2"
        Me.chk_DDMonday.Text = "Mon"
        Me.chk_DDMonday.UseVisualStyleBackColor = True
        '
        'chk_DDsat
        '
        Me.chk_DDsat.AutoSize = True
        Me.chk_DDsat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDsat.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDsat.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDsat.Location = New System.Drawing.Point(271, 3)
        Me.chk_DDsat.Name = "chk_DDsat"
        Me.chk_DDsat.Size = New System.Drawing.Size(39, 19)
        Me.chk_DDsat.TabIndex = 6
        Me.chk_DDsat.Tag = "7"
        Me.chk_DDsat.Text = "Sat"
        Me.chk_DDsat.UseVisualStyleBackColor = True
        '
        'chk_DDTuesday
        '
        Me.chk_DDTuesday.AutoSize = True
        Me.chk_DDTuesday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDTuesday.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDTuesday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDTuesday.Location = New System.Drawing.Point(91, 3)
        Me.chk_DDTuesday.Name = "chk_DDTuesday"
        Me.chk_DDTuesday.Size = New System.Drawing.Size(42, 19)
        Me.chk_DDTuesday.TabIndex = 2
        Me.chk_DDTuesday.Tag = "3"
        Me.chk_DDTuesday.Text = "Tue"
        Me.chk_DDTuesday.UseVisualStyleBackColor = True
        '
        'chk_DDfri
        '
        Me.chk_DDfri.AutoSize = True
        Me.chk_DDfri.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDfri.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDfri.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDfri.Location = New System.Drawing.Point(233, 3)
        Me.chk_DDfri.Name = "chk_DDfri"
        Me.chk_DDfri.Size = New System.Drawing.Size(36, 19)
        Me.chk_DDfri.TabIndex = 5
        Me.chk_DDfri.Tag = "6"
        Me.chk_DDfri.Text = "Fri"
        Me.chk_DDfri.UseVisualStyleBackColor = True
        '
        'chk_DDwednesday
        '
        Me.chk_DDwednesday.AutoSize = True
        Me.chk_DDwednesday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDwednesday.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDwednesday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDwednesday.Location = New System.Drawing.Point(134, 3)
        Me.chk_DDwednesday.Name = "chk_DDwednesday"
        Me.chk_DDwednesday.Size = New System.Drawing.Size(47, 19)
        Me.chk_DDwednesday.TabIndex = 3
        Me.chk_DDwednesday.Tag = "4"
        Me.chk_DDwednesday.Text = "Wed"
        Me.chk_DDwednesday.UseVisualStyleBackColor = True
        '
        'chk_DDthursday
        '
        Me.chk_DDthursday.AutoSize = True
        Me.chk_DDthursday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDthursday.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDthursday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDthursday.Location = New System.Drawing.Point(181, 3)
        Me.chk_DDthursday.Name = "chk_DDthursday"
        Me.chk_DDthursday.Size = New System.Drawing.Size(52, 19)
        Me.chk_DDthursday.TabIndex = 4
        Me.chk_DDthursday.Tag = "5"
        Me.chk_DDthursday.Text = "Thurs"
        Me.chk_DDthursday.UseVisualStyleBackColor = True
        '
        'Txt_ReSaleNumber
        '
        Me.Txt_ReSaleNumber.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ReSaleNumber.Location = New System.Drawing.Point(142, 355)
        Me.Txt_ReSaleNumber.MaxLength = 30
        Me.Txt_ReSaleNumber.Name = "Txt_ReSaleNumber"
        Me.Txt_ReSaleNumber.Size = New System.Drawing.Size(202, 27)
        Me.Txt_ReSaleNumber.TabIndex = 10
        '
        'Lbl_ReSaleNumber
        '
        Me.Lbl_ReSaleNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ReSaleNumber.AutoSize = True
        Me.Lbl_ReSaleNumber.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ReSaleNumber.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ReSaleNumber.Location = New System.Drawing.Point(3, 358)
        Me.Lbl_ReSaleNumber.Name = "Lbl_ReSaleNumber"
        Me.Lbl_ReSaleNumber.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_ReSaleNumber.TabIndex = 5005
        Me.Lbl_ReSaleNumber.Text = "Re-sale #."
        Me.Lbl_ReSaleNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_HeadCustId
        '
        Me.Cmb_HeadCustId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_HeadCustId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_HeadCustId.FormattingEnabled = True
        Me.Cmb_HeadCustId.Location = New System.Drawing.Point(142, 99)
        Me.Cmb_HeadCustId.Name = "Cmb_HeadCustId"
        Me.Cmb_HeadCustId.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_HeadCustId.TabIndex = 3
        '
        'Lbl_DeliveryDays
        '
        Me.Lbl_DeliveryDays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DeliveryDays.AutoSize = True
        Me.Lbl_DeliveryDays.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DeliveryDays.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DeliveryDays.Location = New System.Drawing.Point(3, 550)
        Me.Lbl_DeliveryDays.Name = "Lbl_DeliveryDays"
        Me.Lbl_DeliveryDays.Size = New System.Drawing.Size(99, 20)
        Me.Lbl_DeliveryDays.TabIndex = 34
        Me.Lbl_DeliveryDays.Text = "Delivery Days"
        Me.Lbl_DeliveryDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_OurAccountNumber
        '
        Me.Txt_OurAccountNumber.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OurAccountNumber.Location = New System.Drawing.Point(142, 515)
        Me.Txt_OurAccountNumber.MaxLength = 30
        Me.Txt_OurAccountNumber.Name = "Txt_OurAccountNumber"
        Me.Txt_OurAccountNumber.Size = New System.Drawing.Size(202, 27)
        Me.Txt_OurAccountNumber.TabIndex = 16
        '
        'Lbl_LicienceExpiry
        '
        Me.Lbl_LicienceExpiry.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LicienceExpiry.AutoSize = True
        Me.Lbl_LicienceExpiry.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_LicienceExpiry.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_LicienceExpiry.Location = New System.Drawing.Point(3, 262)
        Me.Lbl_LicienceExpiry.Name = "Lbl_LicienceExpiry"
        Me.Lbl_LicienceExpiry.Size = New System.Drawing.Size(106, 20)
        Me.Lbl_LicienceExpiry.TabIndex = 13005
        Me.Lbl_LicienceExpiry.Text = "Licience Expiry"
        Me.Lbl_LicienceExpiry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NTN
        '
        Me.Txt_NTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NTN.Location = New System.Drawing.Point(142, 291)
        Me.Txt_NTN.MaxLength = 20
        Me.Txt_NTN.Name = "Txt_NTN"
        Me.Txt_NTN.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NTN.TabIndex = 8
        '
        'Cmb_DeliveryRoute
        '
        Me.Cmb_DeliveryRoute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_DeliveryRoute.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_DeliveryRoute.FormattingEnabled = True
        Me.Cmb_DeliveryRoute.Location = New System.Drawing.Point(142, 579)
        Me.Cmb_DeliveryRoute.Name = "Cmb_DeliveryRoute"
        Me.Cmb_DeliveryRoute.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_DeliveryRoute.TabIndex = 17
        '
        'Lbl_DeliveryRoute
        '
        Me.Lbl_DeliveryRoute.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DeliveryRoute.AutoSize = True
        Me.Lbl_DeliveryRoute.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DeliveryRoute.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DeliveryRoute.Location = New System.Drawing.Point(3, 582)
        Me.Lbl_DeliveryRoute.Name = "Lbl_DeliveryRoute"
        Me.Lbl_DeliveryRoute.Size = New System.Drawing.Size(106, 20)
        Me.Lbl_DeliveryRoute.TabIndex = 5008
        Me.Lbl_DeliveryRoute.Text = "Delivery Route"
        Me.Lbl_DeliveryRoute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LeadDays
        '
        Me.Lbl_LeadDays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LeadDays.AutoSize = True
        Me.Lbl_LeadDays.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_LeadDays.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_LeadDays.Location = New System.Drawing.Point(3, 486)
        Me.Lbl_LeadDays.Name = "Lbl_LeadDays"
        Me.Lbl_LeadDays.Size = New System.Drawing.Size(77, 20)
        Me.Lbl_LeadDays.TabIndex = 32
        Me.Lbl_LeadDays.Text = "Lead Days"
        Me.Lbl_LeadDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LeadDays
        '
        Me.Txt_LeadDays.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LeadDays.Location = New System.Drawing.Point(142, 483)
        Me.Txt_LeadDays.MaxLength = 30
        Me.Txt_LeadDays.Name = "Txt_LeadDays"
        Me.Txt_LeadDays.Size = New System.Drawing.Size(202, 27)
        Me.Txt_LeadDays.TabIndex = 15
        '
        'Cmb_FreightTerms
        '
        Me.Cmb_FreightTerms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FreightTerms.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FreightTerms.FormattingEnabled = True
        Me.Cmb_FreightTerms.Location = New System.Drawing.Point(142, 451)
        Me.Cmb_FreightTerms.Name = "Cmb_FreightTerms"
        Me.Cmb_FreightTerms.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_FreightTerms.TabIndex = 14
        '
        'Lbl_OurAccountNumber
        '
        Me.Lbl_OurAccountNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_OurAccountNumber.AutoSize = True
        Me.Lbl_OurAccountNumber.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_OurAccountNumber.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_OurAccountNumber.Location = New System.Drawing.Point(3, 518)
        Me.Lbl_OurAccountNumber.Name = "Lbl_OurAccountNumber"
        Me.Lbl_OurAccountNumber.Size = New System.Drawing.Size(118, 20)
        Me.Lbl_OurAccountNumber.TabIndex = 33
        Me.Lbl_OurAccountNumber.Text = "Our Account No."
        Me.Lbl_OurAccountNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_FreightTerms
        '
        Me.Lbl_FreightTerms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FreightTerms.AutoSize = True
        Me.Lbl_FreightTerms.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_FreightTerms.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_FreightTerms.Location = New System.Drawing.Point(3, 454)
        Me.Lbl_FreightTerms.Name = "Lbl_FreightTerms"
        Me.Lbl_FreightTerms.Size = New System.Drawing.Size(98, 20)
        Me.Lbl_FreightTerms.TabIndex = 31
        Me.Lbl_FreightTerms.Text = "Freight Terms"
        Me.Lbl_FreightTerms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_HeadCustId
        '
        Me.Lbl_HeadCustId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_HeadCustId.AutoSize = True
        Me.Lbl_HeadCustId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadCustId.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_HeadCustId.Location = New System.Drawing.Point(3, 102)
        Me.Lbl_HeadCustId.Name = "Lbl_HeadCustId"
        Me.Lbl_HeadCustId.Size = New System.Drawing.Size(80, 20)
        Me.Lbl_HeadCustId.TabIndex = 5005
        Me.Lbl_HeadCustId.Text = "Parent A/c."
        Me.Lbl_HeadCustId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ShowPrevBalInTrans
        '
        Me.Lbl_ShowPrevBalInTrans.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ShowPrevBalInTrans.AutoSize = True
        Me.Lbl_ShowPrevBalInTrans.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ShowPrevBalInTrans.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ShowPrevBalInTrans.Location = New System.Drawing.Point(3, 422)
        Me.Lbl_ShowPrevBalInTrans.Name = "Lbl_ShowPrevBalInTrans"
        Me.Lbl_ShowPrevBalInTrans.Size = New System.Drawing.Size(118, 20)
        Me.Lbl_ShowPrevBalInTrans.TabIndex = 159
        Me.Lbl_ShowPrevBalInTrans.Text = "Prev.Bal in Trans."
        Me.Lbl_ShowPrevBalInTrans.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_ShowPrevBalInTrans
        '
        Me.Cmb_ShowPrevBalInTrans.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShowPrevBalInTrans.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ShowPrevBalInTrans.FormattingEnabled = True
        Me.Cmb_ShowPrevBalInTrans.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_ShowPrevBalInTrans.Location = New System.Drawing.Point(142, 419)
        Me.Cmb_ShowPrevBalInTrans.Name = "Cmb_ShowPrevBalInTrans"
        Me.Cmb_ShowPrevBalInTrans.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_ShowPrevBalInTrans.TabIndex = 13
        '
        'Cmb_BusinessCategory
        '
        Me.Cmb_BusinessCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BusinessCategory.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BusinessCategory.FormattingEnabled = True
        Me.Cmb_BusinessCategory.Items.AddRange(New Object() {"AOP", "Company", "Individual"})
        Me.Cmb_BusinessCategory.Location = New System.Drawing.Point(142, 195)
        Me.Cmb_BusinessCategory.Name = "Cmb_BusinessCategory"
        Me.Cmb_BusinessCategory.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_BusinessCategory.TabIndex = 15
        '
        'Lbl_BusinessCategory
        '
        Me.Lbl_BusinessCategory.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BusinessCategory.AutoSize = True
        Me.Lbl_BusinessCategory.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_BusinessCategory.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_BusinessCategory.Location = New System.Drawing.Point(3, 198)
        Me.Lbl_BusinessCategory.Name = "Lbl_BusinessCategory"
        Me.Lbl_BusinessCategory.Size = New System.Drawing.Size(128, 20)
        Me.Lbl_BusinessCategory.TabIndex = 13008
        Me.Lbl_BusinessCategory.Text = "Business Category"
        Me.Lbl_BusinessCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PriceGroup
        '
        Me.Lbl_PriceGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PriceGroup.AutoSize = True
        Me.Lbl_PriceGroup.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PriceGroup.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_PriceGroup.Location = New System.Drawing.Point(3, 614)
        Me.Lbl_PriceGroup.Name = "Lbl_PriceGroup"
        Me.Lbl_PriceGroup.Size = New System.Drawing.Size(86, 20)
        Me.Lbl_PriceGroup.TabIndex = 5007
        Me.Lbl_PriceGroup.Text = "Price Group"
        Me.Lbl_PriceGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LicienceNumber
        '
        Me.Txt_LicienceNumber.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LicienceNumber.Location = New System.Drawing.Point(142, 227)
        Me.Txt_LicienceNumber.MaxLength = 30
        Me.Txt_LicienceNumber.Name = "Txt_LicienceNumber"
        Me.Txt_LicienceNumber.Size = New System.Drawing.Size(202, 27)
        Me.Txt_LicienceNumber.TabIndex = 6
        '
        'Dt_LicienceExpiry
        '
        Me.Dt_LicienceExpiry.CustomFormat = "MMM dd, yyyy"
        Me.Dt_LicienceExpiry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_LicienceExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_LicienceExpiry.Location = New System.Drawing.Point(142, 259)
        Me.Dt_LicienceExpiry.Name = "Dt_LicienceExpiry"
        Me.Dt_LicienceExpiry.Size = New System.Drawing.Size(129, 25)
        Me.Dt_LicienceExpiry.TabIndex = 7
        Me.Dt_LicienceExpiry.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Txt_STN
        '
        Me.Txt_STN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_STN.Location = New System.Drawing.Point(142, 323)
        Me.Txt_STN.MaxLength = 30
        Me.Txt_STN.Name = "Txt_STN"
        Me.Txt_STN.Size = New System.Drawing.Size(202, 27)
        Me.Txt_STN.TabIndex = 9
        '
        'Lbl_LicienceNumber
        '
        Me.Lbl_LicienceNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LicienceNumber.AutoSize = True
        Me.Lbl_LicienceNumber.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_LicienceNumber.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_LicienceNumber.Location = New System.Drawing.Point(3, 230)
        Me.Lbl_LicienceNumber.Name = "Lbl_LicienceNumber"
        Me.Lbl_LicienceNumber.Size = New System.Drawing.Size(75, 20)
        Me.Lbl_LicienceNumber.TabIndex = 32
        Me.Lbl_LicienceNumber.Text = "Licience #"
        Me.Lbl_LicienceNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_STN
        '
        Me.Lbl_STN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_STN.AutoSize = True
        Me.Lbl_STN.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_STN.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_STN.Location = New System.Drawing.Point(3, 326)
        Me.Lbl_STN.Name = "Lbl_STN"
        Me.Lbl_STN.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_STN.TabIndex = 31
        Me.Lbl_STN.Text = "STN"
        Me.Lbl_STN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NTN
        '
        Me.Lbl_NTN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_NTN.AutoSize = True
        Me.Lbl_NTN.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NTN.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_NTN.Location = New System.Drawing.Point(3, 294)
        Me.Lbl_NTN.Name = "Lbl_NTN"
        Me.Lbl_NTN.Size = New System.Drawing.Size(39, 20)
        Me.Lbl_NTN.TabIndex = 32
        Me.Lbl_NTN.Text = "NTN"
        Me.Lbl_NTN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DiscPerPc
        '
        Me.Lbl_DiscPerPc.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DiscPerPc.AutoSize = True
        Me.Lbl_DiscPerPc.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DiscPerPc.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DiscPerPc.Location = New System.Drawing.Point(3, 646)
        Me.Lbl_DiscPerPc.Name = "Lbl_DiscPerPc"
        Me.Lbl_DiscPerPc.Size = New System.Drawing.Size(68, 20)
        Me.Lbl_DiscPerPc.TabIndex = 13065
        Me.Lbl_DiscPerPc.Text = "Disc. / Pc"
        Me.Lbl_DiscPerPc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DiscPerPc
        '
        Me.Txt_DiscPerPc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DiscPerPc.Location = New System.Drawing.Point(142, 643)
        Me.Txt_DiscPerPc.Name = "Txt_DiscPerPc"
        Me.Txt_DiscPerPc.Size = New System.Drawing.Size(80, 27)
        Me.Txt_DiscPerPc.TabIndex = 19
        Me.Txt_DiscPerPc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_PriceGroup
        '
        Me.Cmb_PriceGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PriceGroup.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_PriceGroup.FormattingEnabled = True
        Me.Cmb_PriceGroup.Location = New System.Drawing.Point(142, 611)
        Me.Cmb_PriceGroup.Name = "Cmb_PriceGroup"
        Me.Cmb_PriceGroup.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_PriceGroup.TabIndex = 18
        '
        'Tlp_PercentToAdd
        '
        Me.Tlp_PercentToAdd.ColumnCount = 9
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.Controls.Add(Me.Lbl_PercentToAdd, 0, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd5, 6, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd4, 5, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd3, 4, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd2, 3, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd1, 2, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd0, 1, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd6, 7, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd7, 8, 0)
        Me.Tlp_PercentToAdd.Location = New System.Drawing.Point(936, 759)
        Me.Tlp_PercentToAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PercentToAdd.Name = "Tlp_PercentToAdd"
        Me.Tlp_PercentToAdd.RowCount = 1
        Me.Tlp_PercentToAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PercentToAdd.Size = New System.Drawing.Size(440, 26)
        Me.Tlp_PercentToAdd.TabIndex = 4
        '
        'Lbl_PercentToAdd
        '
        Me.Lbl_PercentToAdd.AutoSize = True
        Me.Lbl_PercentToAdd.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PercentToAdd.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PercentToAdd.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PercentToAdd.Name = "Lbl_PercentToAdd"
        Me.Lbl_PercentToAdd.Size = New System.Drawing.Size(69, 20)
        Me.Lbl_PercentToAdd.TabIndex = 158
        Me.Lbl_PercentToAdd.Text = "% to add"
        '
        'Opt_PercentToAdd5
        '
        Me.Opt_PercentToAdd5.AutoSize = True
        Me.Opt_PercentToAdd5.Location = New System.Drawing.Point(280, 3)
        Me.Opt_PercentToAdd5.Name = "Opt_PercentToAdd5"
        Me.Opt_PercentToAdd5.Size = New System.Drawing.Size(37, 17)
        Me.Opt_PercentToAdd5.TabIndex = 40
        Me.Opt_PercentToAdd5.Text = "10"
        Me.Opt_PercentToAdd5.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd4
        '
        Me.Opt_PercentToAdd4.AutoSize = True
        Me.Opt_PercentToAdd4.Location = New System.Drawing.Point(243, 3)
        Me.Opt_PercentToAdd4.Name = "Opt_PercentToAdd4"
        Me.Opt_PercentToAdd4.Size = New System.Drawing.Size(31, 17)
        Me.Opt_PercentToAdd4.TabIndex = 39
        Me.Opt_PercentToAdd4.Text = "8"
        Me.Opt_PercentToAdd4.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd3
        '
        Me.Opt_PercentToAdd3.AutoSize = True
        Me.Opt_PercentToAdd3.Location = New System.Drawing.Point(206, 3)
        Me.Opt_PercentToAdd3.Name = "Opt_PercentToAdd3"
        Me.Opt_PercentToAdd3.Size = New System.Drawing.Size(31, 17)
        Me.Opt_PercentToAdd3.TabIndex = 38
        Me.Opt_PercentToAdd3.Text = "6"
        Me.Opt_PercentToAdd3.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd2
        '
        Me.Opt_PercentToAdd2.AutoSize = True
        Me.Opt_PercentToAdd2.Location = New System.Drawing.Point(169, 3)
        Me.Opt_PercentToAdd2.Name = "Opt_PercentToAdd2"
        Me.Opt_PercentToAdd2.Size = New System.Drawing.Size(31, 17)
        Me.Opt_PercentToAdd2.TabIndex = 37
        Me.Opt_PercentToAdd2.Text = "4"
        Me.Opt_PercentToAdd2.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd1
        '
        Me.Opt_PercentToAdd1.AutoSize = True
        Me.Opt_PercentToAdd1.Location = New System.Drawing.Point(132, 3)
        Me.Opt_PercentToAdd1.Name = "Opt_PercentToAdd1"
        Me.Opt_PercentToAdd1.Size = New System.Drawing.Size(31, 17)
        Me.Opt_PercentToAdd1.TabIndex = 36
        Me.Opt_PercentToAdd1.Text = "2"
        Me.Opt_PercentToAdd1.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd0
        '
        Me.Opt_PercentToAdd0.AutoSize = True
        Me.Opt_PercentToAdd0.Checked = True
        Me.Opt_PercentToAdd0.Location = New System.Drawing.Point(78, 3)
        Me.Opt_PercentToAdd0.Name = "Opt_PercentToAdd0"
        Me.Opt_PercentToAdd0.Size = New System.Drawing.Size(48, 17)
        Me.Opt_PercentToAdd0.TabIndex = 35
        Me.Opt_PercentToAdd0.TabStop = True
        Me.Opt_PercentToAdd0.Text = "Zero"
        Me.Opt_PercentToAdd0.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd6
        '
        Me.Opt_PercentToAdd6.AutoSize = True
        Me.Opt_PercentToAdd6.Location = New System.Drawing.Point(323, 3)
        Me.Opt_PercentToAdd6.Name = "Opt_PercentToAdd6"
        Me.Opt_PercentToAdd6.Size = New System.Drawing.Size(37, 17)
        Me.Opt_PercentToAdd6.TabIndex = 41
        Me.Opt_PercentToAdd6.Text = "15"
        Me.Opt_PercentToAdd6.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd7
        '
        Me.Opt_PercentToAdd7.AutoSize = True
        Me.Opt_PercentToAdd7.Location = New System.Drawing.Point(366, 3)
        Me.Opt_PercentToAdd7.Name = "Opt_PercentToAdd7"
        Me.Opt_PercentToAdd7.Size = New System.Drawing.Size(37, 17)
        Me.Opt_PercentToAdd7.TabIndex = 41
        Me.Opt_PercentToAdd7.Text = "20"
        Me.Opt_PercentToAdd7.UseVisualStyleBackColor = True
        '
        'Tlp_SubList
        '
        Me.Tlp_SubList.AutoSize = True
        Me.Tlp_SubList.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SubList.BackColor = System.Drawing.Color.White
        Me.Tlp_SubList.ColumnCount = 2
        Me.Tlp_SubList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.Tlp_SubList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_SubList.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_SubList.Controls.Add(Me.Label7, 0, 2)
        Me.Tlp_SubList.Controls.Add(Me.Label8, 0, 3)
        Me.Tlp_SubList.Controls.Add(Me.Label9, 0, 4)
        Me.Tlp_SubList.Controls.Add(Me.Label10, 0, 5)
        Me.Tlp_SubList.Controls.Add(Me.Txt_SubListIdFieldName, 1, 5)
        Me.Tlp_SubList.Controls.Add(Me.Label11, 0, 6)
        Me.Tlp_SubList.Controls.Add(Me.Txt_SubListServerType, 1, 1)
        Me.Tlp_SubList.Controls.Add(Me.Label12, 0, 1)
        Me.Tlp_SubList.Controls.Add(Me.Txt_SubListDetailFieldName, 1, 6)
        Me.Tlp_SubList.Controls.Add(Me.Txt_SubListDbName, 1, 3)
        Me.Tlp_SubList.Controls.Add(Me.Txt_SubListConnectionString, 1, 2)
        Me.Tlp_SubList.Controls.Add(Me.Txt_SubListTableName, 1, 4)
        Me.Tlp_SubList.Location = New System.Drawing.Point(1434, 3)
        Me.Tlp_SubList.Name = "Tlp_SubList"
        Me.Tlp_SubList.RowCount = 7
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_SubList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_SubList.Size = New System.Drawing.Size(429, 252)
        Me.Tlp_SubList.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 21)
        Me.Label5.TabIndex = 13011
        Me.Label5.Text = "Sub List Options"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(3, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 20)
        Me.Label7.TabIndex = 5001
        Me.Label7.Text = "Connection String"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(3, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 20)
        Me.Label8.TabIndex = 5000
        Me.Label8.Text = "DB Name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(3, 162)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 20)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Table Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(3, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 20)
        Me.Label10.TabIndex = 13007
        Me.Label10.Text = "Id Field Name"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_SubListIdFieldName
        '
        Me.Txt_SubListIdFieldName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListIdFieldName.Location = New System.Drawing.Point(142, 191)
        Me.Txt_SubListIdFieldName.MaxLength = 250
        Me.Txt_SubListIdFieldName.Name = "Txt_SubListIdFieldName"
        Me.Txt_SubListIdFieldName.Size = New System.Drawing.Size(202, 27)
        Me.Txt_SubListIdFieldName.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Location = New System.Drawing.Point(3, 226)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 20)
        Me.Label11.TabIndex = 13009
        Me.Label11.Text = "Detail Field Name"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_SubListServerType
        '
        Me.Txt_SubListServerType.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListServerType.Location = New System.Drawing.Point(142, 35)
        Me.Txt_SubListServerType.MaxLength = 50
        Me.Txt_SubListServerType.Name = "Txt_SubListServerType"
        Me.Txt_SubListServerType.Size = New System.Drawing.Size(282, 27)
        Me.Txt_SubListServerType.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label12.Location = New System.Drawing.Point(3, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 20)
        Me.Label12.TabIndex = 13012
        Me.Label12.Text = "Server Type"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_SubListDetailFieldName
        '
        Me.Txt_SubListDetailFieldName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListDetailFieldName.Location = New System.Drawing.Point(142, 223)
        Me.Txt_SubListDetailFieldName.MaxLength = 250
        Me.Txt_SubListDetailFieldName.Name = "Txt_SubListDetailFieldName"
        Me.Txt_SubListDetailFieldName.Size = New System.Drawing.Size(202, 27)
        Me.Txt_SubListDetailFieldName.TabIndex = 5
        '
        'Txt_SubListDbName
        '
        Me.Txt_SubListDbName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListDbName.Location = New System.Drawing.Point(142, 127)
        Me.Txt_SubListDbName.MaxLength = 250
        Me.Txt_SubListDbName.Name = "Txt_SubListDbName"
        Me.Txt_SubListDbName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_SubListDbName.TabIndex = 2
        '
        'Txt_SubListConnectionString
        '
        Me.Txt_SubListConnectionString.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListConnectionString.Location = New System.Drawing.Point(142, 67)
        Me.Txt_SubListConnectionString.MaxLength = 500
        Me.Txt_SubListConnectionString.Multiline = True
        Me.Txt_SubListConnectionString.Name = "Txt_SubListConnectionString"
        Me.Txt_SubListConnectionString.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_SubListConnectionString.Size = New System.Drawing.Size(282, 54)
        Me.Txt_SubListConnectionString.TabIndex = 1
        '
        'Txt_SubListTableName
        '
        Me.Txt_SubListTableName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListTableName.Location = New System.Drawing.Point(142, 159)
        Me.Txt_SubListTableName.MaxLength = 250
        Me.Txt_SubListTableName.Name = "Txt_SubListTableName"
        Me.Txt_SubListTableName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_SubListTableName.TabIndex = 3
        '
        'Tlp_API
        '
        Me.Tlp_API.AutoSize = True
        Me.Tlp_API.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_API.BackColor = System.Drawing.Color.White
        Me.Tlp_API.ColumnCount = 2
        Me.Tlp_API.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.Tlp_API.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_API.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.Tlp_API.Controls.Add(Me.Label26, 0, 1)
        Me.Tlp_API.Controls.Add(Me.Label24, 0, 0)
        Me.Tlp_API.Controls.Add(Me.Lbl_ApiKey, 0, 2)
        Me.Tlp_API.Controls.Add(Me.Lbl_ApiPassword, 0, 3)
        Me.Tlp_API.Controls.Add(Me.Txt_ApiKey, 1, 2)
        Me.Tlp_API.Controls.Add(Me.Txt_ApiPassword, 1, 3)
        Me.Tlp_API.Location = New System.Drawing.Point(1434, 261)
        Me.Tlp_API.Name = "Tlp_API"
        Me.Tlp_API.RowCount = 4
        Me.Tlp_API.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_API.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_API.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
    End Sub

End Class
