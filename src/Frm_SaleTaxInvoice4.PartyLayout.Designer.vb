Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        'Tlp_DeliveryDateValidity
        '
        Tlp_DeliveryDateValidity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_DeliveryDateValidity.Size = New System.Drawing.Size(386, 52)
        Tlp_DeliveryDateValidity.TabIndex = 9
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label51.ForeColor = System.Drawing.Color.MidnightBlue
        Label51.Location = New System.Drawing.Point(3, 26)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(87, 13)
        Label51.TabIndex = 165
        Label51.Text = "Delivery Validity"
        '
        'Dt_Delivery
        '
        Dt_Delivery.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Dt_Delivery.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dt_Delivery.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Dt_Delivery.Location = New System.Drawing.Point(104, 3)
        Dt_Delivery.Name = "Dt_Delivery"
        Dt_Delivery.Size = New System.Drawing.Size(177, 22)
        Dt_Delivery.TabIndex = 0
        '
        'Label50
        '
        Label50.AutoSize = True
        Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label50.ForeColor = System.Drawing.Color.MidnightBlue
        Label50.Location = New System.Drawing.Point(3, 0)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(74, 13)
        Label50.TabIndex = 164
        Label50.Text = "Delivery Date"
        '
        'Txt_DeliveryValidity
        '
        Txt_DeliveryValidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_DeliveryValidity.ForeColor = System.Drawing.Color.MidnightBlue
        Txt_DeliveryValidity.Location = New System.Drawing.Point(104, 29)
        Txt_DeliveryValidity.Name = "Txt_DeliveryValidity"
        Txt_DeliveryValidity.Size = New System.Drawing.Size(83, 20)
        Txt_DeliveryValidity.TabIndex = 166
        '
        'Tlp_Zone
        '
        Tlp_Zone.AutoSize = True
        Tlp_Zone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_Zone.ColumnCount = 2
        Tlp_Zone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_Zone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_Zone.Controls.Add(Me.Lbl_Zone, 0, 0)
        Tlp_Zone.Controls.Add(Me.SlcMultiCombo_Zone, 1, 0)
        Tlp_Zone.Location = New System.Drawing.Point(0, 338)
        Tlp_Zone.Margin = New System.Windows.Forms.Padding(0)
        Tlp_Zone.Name = "Tlp_Zone"
        Tlp_Zone.RowCount = 1
        Tlp_Zone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_Zone.Size = New System.Drawing.Size(386, 26)
        Tlp_Zone.TabIndex = 11
        '
        'Lbl_Zone
        '
        Lbl_Zone.AutoSize = True
        Lbl_Zone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Zone.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_Zone.Location = New System.Drawing.Point(3, 0)
        Lbl_Zone.Name = "Lbl_Zone"
        Lbl_Zone.Size = New System.Drawing.Size(34, 15)
        Lbl_Zone.TabIndex = 5015
        Lbl_Zone.Text = "Zone"
        '
        'SlcMultiCombo_Zone
        '
        SlcMultiCombo_Zone.BackColor = System.Drawing.Color.Transparent
        SlcMultiCombo_Zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SlcMultiCombo_Zone.Location = New System.Drawing.Point(104, 3)
        SlcMultiCombo_Zone.MyId = ""
        SlcMultiCombo_Zone.MyText = ""
        SlcMultiCombo_Zone.Name = "SlcMultiCombo_Zone"
        SlcMultiCombo_Zone.Size = New System.Drawing.Size(277, 20)
        SlcMultiCombo_Zone.TabIndex = 19
        '
        'Tlp_PartyFolio
        '
        Tlp_PartyFolio.AutoSize = True
        Tlp_PartyFolio.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PartyFolio.ColumnCount = 2
        Tlp_PartyFolio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PartyFolio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PartyFolio.Controls.Add(Me.Panel2, 1, 0)
        Tlp_PartyFolio.Controls.Add(Me.Lbl_PartyFolio, 0, 0)
        Tlp_PartyFolio.Location = New System.Drawing.Point(0, 364)
        Tlp_PartyFolio.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PartyFolio.Name = "Tlp_PartyFolio"
        Tlp_PartyFolio.RowCount = 1
        Tlp_PartyFolio.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyFolio.Size = New System.Drawing.Size(386, 26)
        Tlp_PartyFolio.TabIndex = 13
        '
        'Panel2
        '
        Panel2.Controls.Add(Me.Txt_PartyFolio)
        Panel2.Controls.Add(Me.Pic_PasteCust)
        Panel2.Location = New System.Drawing.Point(104, 3)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(164, 20)
        Panel2.TabIndex = 4
        '
        'Txt_PartyFolio
        '
        Txt_PartyFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_PartyFolio.ForeColor = System.Drawing.Color.MidnightBlue
        Txt_PartyFolio.Location = New System.Drawing.Point(0, 0)
        Txt_PartyFolio.Name = "Txt_PartyFolio"
        Txt_PartyFolio.Size = New System.Drawing.Size(83, 20)
        Txt_PartyFolio.TabIndex = 4
        '
        'Pic_PasteCust
        '
        Pic_PasteCust.Image = My.Resources.Resources.paste
        Pic_PasteCust.Location = New System.Drawing.Point(85, 1)
        Pic_PasteCust.Name = "Pic_PasteCust"
        Pic_PasteCust.Size = New System.Drawing.Size(18, 18)
        Pic_PasteCust.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Pic_PasteCust.TabIndex = 0
        Pic_PasteCust.TabStop = False
        '
        'Lbl_PartyFolio
        '
        Lbl_PartyFolio.AutoSize = True
        Lbl_PartyFolio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PartyFolio.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_PartyFolio.Location = New System.Drawing.Point(3, 0)
        Lbl_PartyFolio.Name = "Lbl_PartyFolio"
        Lbl_PartyFolio.Size = New System.Drawing.Size(61, 13)
        Lbl_PartyFolio.TabIndex = 5010
        Lbl_PartyFolio.Text = "Party Folio"
        '
        'Tlp_ParentSaletaxM_Id
        '
        Tlp_ParentSaletaxM_Id.AutoSize = True
        Tlp_ParentSaletaxM_Id.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_ParentSaletaxM_Id.ColumnCount = 2
        Tlp_ParentSaletaxM_Id.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_ParentSaletaxM_Id.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_ParentSaletaxM_Id.Controls.Add(Me.Lbl_ParentSaletaxM_Id, 0, 0)
        Tlp_ParentSaletaxM_Id.Controls.Add(Me.Txt_ParentSaletaxM_Id, 1, 0)
        Tlp_ParentSaletaxM_Id.Location = New System.Drawing.Point(0, 390)
        Tlp_ParentSaletaxM_Id.Margin = New System.Windows.Forms.Padding(0)
        Tlp_ParentSaletaxM_Id.Name = "Tlp_ParentSaletaxM_Id"
        Tlp_ParentSaletaxM_Id.RowCount = 1
        Tlp_ParentSaletaxM_Id.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_ParentSaletaxM_Id.Size = New System.Drawing.Size(386, 26)
        Tlp_ParentSaletaxM_Id.TabIndex = 14
        '
        'Lbl_ParentSaletaxM_Id
        '
        Lbl_ParentSaletaxM_Id.AutoSize = True
        Lbl_ParentSaletaxM_Id.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_ParentSaletaxM_Id.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_ParentSaletaxM_Id.Location = New System.Drawing.Point(3, 0)
        Lbl_ParentSaletaxM_Id.Name = "Lbl_ParentSaletaxM_Id"
        Lbl_ParentSaletaxM_Id.Size = New System.Drawing.Size(73, 13)
        Lbl_ParentSaletaxM_Id.TabIndex = 5010
        Lbl_ParentSaletaxM_Id.Text = "Parent Doc #"
        '
        'Txt_ParentSaletaxM_Id
        '
        Txt_ParentSaletaxM_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_ParentSaletaxM_Id.ForeColor = System.Drawing.Color.MidnightBlue
        Txt_ParentSaletaxM_Id.Location = New System.Drawing.Point(104, 3)
        Txt_ParentSaletaxM_Id.Name = "Txt_ParentSaletaxM_Id"
        Txt_ParentSaletaxM_Id.Size = New System.Drawing.Size(83, 20)
        Txt_ParentSaletaxM_Id.TabIndex = 4
        '
        'Tlp_PartyCode
        '
        Tlp_PartyCode.AutoSize = True
        Tlp_PartyCode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PartyCode.ColumnCount = 2
        Tlp_PartyCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PartyCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PartyCode.Controls.Add(Me.Txt_CustId, 1, 0)
        Tlp_PartyCode.Controls.Add(Me.Lbl_PartyCode, 0, 0)
        Tlp_PartyCode.Location = New System.Drawing.Point(0, 416)
        Tlp_PartyCode.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PartyCode.Name = "Tlp_PartyCode"
        Tlp_PartyCode.RowCount = 1
        Tlp_PartyCode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyCode.Size = New System.Drawing.Size(386, 26)
        Tlp_PartyCode.TabIndex = 15
        '
        'Txt_CustId
        '
        Txt_CustId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Txt_CustId.Location = New System.Drawing.Point(104, 3)
        Txt_CustId.Name = "Txt_CustId"
        Txt_CustId.Size = New System.Drawing.Size(83, 20)
        Txt_CustId.TabIndex = 4
        '
        'Lbl_PartyCode
        '
        Lbl_PartyCode.AutoSize = True
        Lbl_PartyCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PartyCode.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_PartyCode.Location = New System.Drawing.Point(3, 0)
        Lbl_PartyCode.Name = "Lbl_PartyCode"
        Lbl_PartyCode.Size = New System.Drawing.Size(42, 13)
        Lbl_PartyCode.TabIndex = 5010
        Lbl_PartyCode.Text = "Party #"
        '
        'Tlp_PartyCellSearch
        '
        Tlp_PartyCellSearch.AutoSize = True
        Tlp_PartyCellSearch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PartyCellSearch.ColumnCount = 2
        Tlp_PartyCellSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PartyCellSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PartyCellSearch.Controls.Add(Me.Txt_PartyCellSearch, 1, 0)
        Tlp_PartyCellSearch.Controls.Add(Me.Lbl_PartyCellSearch, 0, 0)
        Tlp_PartyCellSearch.Location = New System.Drawing.Point(0, 442)
        Tlp_PartyCellSearch.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PartyCellSearch.Name = "Tlp_PartyCellSearch"
        Tlp_PartyCellSearch.RowCount = 1
        Tlp_PartyCellSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyCellSearch.Size = New System.Drawing.Size(386, 26)
        Tlp_PartyCellSearch.TabIndex = 16
        '
        'Txt_PartyCellSearch
        '
        Txt_PartyCellSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_PartyCellSearch.ForeColor = System.Drawing.Color.MidnightBlue
        Txt_PartyCellSearch.Location = New System.Drawing.Point(104, 3)
        Txt_PartyCellSearch.Name = "Txt_PartyCellSearch"
        Txt_PartyCellSearch.Size = New System.Drawing.Size(175, 20)
        Txt_PartyCellSearch.TabIndex = 4
        '
        'Lbl_PartyCellSearch
        '
        Lbl_PartyCellSearch.AutoSize = True
        Lbl_PartyCellSearch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PartyCellSearch.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_PartyCellSearch.Location = New System.Drawing.Point(3, 0)
        Lbl_PartyCellSearch.Name = "Lbl_PartyCellSearch"
        Lbl_PartyCellSearch.Size = New System.Drawing.Size(64, 13)
        Lbl_PartyCellSearch.TabIndex = 5010
        Lbl_PartyCellSearch.Text = "Party Cell #"
        '
        'Tlp_PartyName
        '
        Tlp_PartyName.AutoSize = True
        Tlp_PartyName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PartyName.ColumnCount = 2
        Tlp_PartyName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PartyName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PartyName.Controls.Add(Me.Txt_CustomerMemo, 1, 3)
        Tlp_PartyName.Controls.Add(Me.Lbl_PartyName, 0, 0)
        Tlp_PartyName.Controls.Add(Me.Txt_CustomerCellNo, 1, 2)
        Tlp_PartyName.Controls.Add(Me.Txt_CustomerDetail, 1, 1)
        Tlp_PartyName.Controls.Add(Me.SlcMultiCombo_Customer, 1, 0)
        Tlp_PartyName.Location = New System.Drawing.Point(386, 0)
        Tlp_PartyName.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PartyName.Name = "Tlp_PartyName"
        Tlp_PartyName.RowCount = 4
        Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Tlp_PartyName.Size = New System.Drawing.Size(386, 91)
        Tlp_PartyName.TabIndex = 17
        '
        'Txt_CustomerMemo
        '
        Txt_CustomerMemo.AutoSize = True
        Txt_CustomerMemo.BackColor = System.Drawing.Color.White
        Txt_CustomerMemo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_CustomerMemo.ForeColor = System.Drawing.Color.Red
        Txt_CustomerMemo.Location = New System.Drawing.Point(104, 78)
        Txt_CustomerMemo.Name = "Txt_CustomerMemo"
        Txt_CustomerMemo.Size = New System.Drawing.Size(0, 13)
        Txt_CustomerMemo.TabIndex = 167
        Txt_CustomerMemo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Customer
        '
        SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        SlcMultiCombo_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SlcMultiCombo_Customer.Location = New System.Drawing.Point(104, 3)
        SlcMultiCombo_Customer.MyId = ""
        SlcMultiCombo_Customer.MyText = ""
        SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        SlcMultiCombo_Customer.TabIndex = 5
        '
        'Tlp_CreditLimit
        '
        Tlp_CreditLimit.AutoSize = True
        Tlp_CreditLimit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_CreditLimit.ColumnCount = 2
        Tlp_CreditLimit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_CreditLimit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_CreditLimit.Controls.Add(Me.Lbl_CreditLimit, 0, 0)
        Tlp_CreditLimit.Controls.Add(Me.Txt_CreditLimit, 1, 0)
        Tlp_CreditLimit.Location = New System.Drawing.Point(386, 91)
        Tlp_CreditLimit.Margin = New System.Windows.Forms.Padding(0)
        Tlp_CreditLimit.Name = "Tlp_CreditLimit"
        Tlp_CreditLimit.RowCount = 1
        Tlp_CreditLimit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_CreditLimit.Size = New System.Drawing.Size(386, 26)
        Tlp_CreditLimit.TabIndex = 17
        '
        'Lbl_CreditLimit
        '
        Lbl_CreditLimit.AutoSize = True
        Lbl_CreditLimit.BackColor = System.Drawing.Color.Transparent
        Lbl_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_CreditLimit.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_CreditLimit.Location = New System.Drawing.Point(3, 0)
        Lbl_CreditLimit.Name = "Lbl_CreditLimit"
        Lbl_CreditLimit.Size = New System.Drawing.Size(65, 13)
        Lbl_CreditLimit.TabIndex = 189
        Lbl_CreditLimit.Text = "Credit Limit"
        '
        'Txt_CreditLimit
        '
        Txt_CreditLimit.BackColor = System.Drawing.Color.White
        Txt_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_CreditLimit.ForeColor = System.Drawing.Color.Black
        Txt_CreditLimit.Location = New System.Drawing.Point(104, 0)
        Txt_CreditLimit.Name = "Txt_CreditLimit"
        Txt_CreditLimit.Size = New System.Drawing.Size(274, 22)
        Txt_CreditLimit.TabIndex = 7
        Txt_CreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_PartyName2
        '
        Tlp_PartyName2.AutoSize = True
        Tlp_PartyName2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PartyName2.ColumnCount = 2
        Tlp_PartyName2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PartyName2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PartyName2.Controls.Add(Me.Lbl_PartyName2, 0, 0)
        Tlp_PartyName2.Controls.Add(Me.Txt_CustomerCellNo2, 1, 3)
        Tlp_PartyName2.Controls.Add(Me.Txt_CustomerDetail2, 1, 2)
        Tlp_PartyName2.Controls.Add(Me.SlcMultiCombo_Customer2, 1, 0)
        Tlp_PartyName2.Controls.Add(Me.TableLayoutPanel28, 1, 1)
        Tlp_PartyName2.Location = New System.Drawing.Point(386, 117)
        Tlp_PartyName2.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PartyName2.Name = "Tlp_PartyName2"
        Tlp_PartyName2.RowCount = 4
        Tlp_PartyName2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyName2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Tlp_PartyName2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Tlp_PartyName2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Tlp_PartyName2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Tlp_PartyName2.Size = New System.Drawing.Size(386, 87)
        Tlp_PartyName2.TabIndex = 18
        '
        'Lbl_PartyName2
        '
        Lbl_PartyName2.AutoSize = True
        Lbl_PartyName2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_PartyName2.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_PartyName2.Location = New System.Drawing.Point(3, 0)
        Lbl_PartyName2.Name = "Lbl_PartyName2"
        Lbl_PartyName2.Size = New System.Drawing.Size(64, 13)
        Lbl_PartyName2.TabIndex = 162
        Lbl_PartyName2.Text = "Party Name"
        '
        'Txt_CustomerCellNo2
        '
        Txt_CustomerCellNo2.AutoSize = True
        Txt_CustomerCellNo2.BackColor = System.Drawing.Color.White
        Txt_CustomerCellNo2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_CustomerCellNo2.ForeColor = System.Drawing.Color.Black
        Txt_CustomerCellNo2.Location = New System.Drawing.Point(104, 74)
        Txt_CustomerCellNo2.Name = "Txt_CustomerCellNo2"
        Txt_CustomerCellNo2.Size = New System.Drawing.Size(0, 13)
        Txt_CustomerCellNo2.TabIndex = 166
        Txt_CustomerCellNo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerDetail2
        '
        Txt_CustomerDetail2.AutoSize = True
        Txt_CustomerDetail2.BackColor = System.Drawing.Color.White
        Txt_CustomerDetail2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_CustomerDetail2.ForeColor = System.Drawing.Color.Black
        Txt_CustomerDetail2.Location = New System.Drawing.Point(104, 61)
        Txt_CustomerDetail2.Name = "Txt_CustomerDetail2"
        Txt_CustomerDetail2.Size = New System.Drawing.Size(0, 13)
        Txt_CustomerDetail2.TabIndex = 165
        Txt_CustomerDetail2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Customer2
        '
        SlcMultiCombo_Customer2.BackColor = System.Drawing.Color.Transparent
        SlcMultiCombo_Customer2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SlcMultiCombo_Customer2.Location = New System.Drawing.Point(104, 3)
        SlcMultiCombo_Customer2.MyId = ""
        SlcMultiCombo_Customer2.MyText = ""
        SlcMultiCombo_Customer2.Name = "SlcMultiCombo_Customer2"
        SlcMultiCombo_Customer2.Size = New System.Drawing.Size(277, 20)
        SlcMultiCombo_Customer2.TabIndex = 5
        '
        'TableLayoutPanel28
        '
        TableLayoutPanel28.AutoSize = True
        TableLayoutPanel28.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        TableLayoutPanel28.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Single
        TableLayoutPanel28.ColumnCount = 3
        TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel28.Controls.Add(Me.Lbl_Trans2, 0, 0)
        TableLayoutPanel28.Controls.Add(Me.Txt_Trans2VoucherType, 1, 0)
        TableLayoutPanel28.Controls.Add(Me.Txt_Trans2Display_Id, 2, 0)
        TableLayoutPanel28.Location = New System.Drawing.Point(101, 26)
        TableLayoutPanel28.Margin = New System.Windows.Forms.Padding(0)
        TableLayoutPanel28.Name = "TableLayoutPanel28"
        TableLayoutPanel28.RowCount = 1
        TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        TableLayoutPanel28.Size = New System.Drawing.Size(254, 35)
        TableLayoutPanel28.TabIndex = 53
        '
        'Lbl_Trans2
        '
        Lbl_Trans2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Lbl_Trans2.AutoSize = True
        Lbl_Trans2.BackColor = System.Drawing.Color.Transparent
        Lbl_Trans2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Trans2.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_Trans2.Location = New System.Drawing.Point(4, 11)
        Lbl_Trans2.Name = "Lbl_Trans2"
        Lbl_Trans2.Size = New System.Drawing.Size(116, 13)
        Lbl_Trans2.TabIndex = 184
        Lbl_Trans2.Text = "Transaction Type && #"
        '
        'Txt_Trans2VoucherType
        '
        Txt_Trans2VoucherType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Txt_Trans2VoucherType.AutoSize = True
        Txt_Trans2VoucherType.BackColor = System.Drawing.Color.Transparent
        Txt_Trans2VoucherType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_Trans2VoucherType.ForeColor = System.Drawing.Color.Black
        Txt_Trans2VoucherType.Location = New System.Drawing.Point(127, 11)
        Txt_Trans2VoucherType.Name = "Txt_Trans2VoucherType"
        Txt_Trans2VoucherType.Size = New System.Drawing.Size(79, 13)
        Txt_Trans2VoucherType.TabIndex = 185
        Txt_Trans2VoucherType.Text = "Module Name"
        '
        'Txt_Trans2Display_Id
        '
        Txt_Trans2Display_Id.Anchor = System.Windows.Forms.AnchorStyles.Left
        Txt_Trans2Display_Id.AutoSize = True
        Txt_Trans2Display_Id.BackColor = System.Drawing.Color.Transparent
        Txt_Trans2Display_Id.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_Trans2Display_Id.ForeColor = System.Drawing.Color.Black
        Txt_Trans2Display_Id.Location = New System.Drawing.Point(213, 11)
        Txt_Trans2Display_Id.Name = "Txt_Trans2Display_Id"
        Txt_Trans2Display_Id.Size = New System.Drawing.Size(37, 13)
        Txt_Trans2Display_Id.TabIndex = 185
        Txt_Trans2Display_Id.Text = "Doc #"
        '
        'Tlp_DeliveryRoute
        '
        Tlp_DeliveryRoute.AutoSize = True
        Tlp_DeliveryRoute.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_DeliveryRoute.ColumnCount = 2
        Tlp_DeliveryRoute.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_DeliveryRoute.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_DeliveryRoute.Controls.Add(Me.Txt_DeliveryRoute, 1, 0)
        Tlp_DeliveryRoute.Controls.Add(Me.Lbl_DeliveryRoute, 0, 0)
        Tlp_DeliveryRoute.Location = New System.Drawing.Point(386, 204)
        Tlp_DeliveryRoute.Margin = New System.Windows.Forms.Padding(0)
        Tlp_DeliveryRoute.Name = "Tlp_DeliveryRoute"
        Tlp_DeliveryRoute.RowCount = 1
        Tlp_DeliveryRoute.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_DeliveryRoute.Size = New System.Drawing.Size(386, 26)
        Tlp_DeliveryRoute.TabIndex = 53
        Tlp_DeliveryRoute.Visible = False
        '
        'Txt_DeliveryRoute
        '
        Txt_DeliveryRoute.BackColor = System.Drawing.Color.White
        Txt_DeliveryRoute.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_DeliveryRoute.ForeColor = System.Drawing.Color.Black
        Txt_DeliveryRoute.Location = New System.Drawing.Point(104, 0)
        Txt_DeliveryRoute.Name = "Txt_DeliveryRoute"
        Txt_DeliveryRoute.Size = New System.Drawing.Size(274, 22)
        Txt_DeliveryRoute.TabIndex = 166
        Txt_DeliveryRoute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DeliveryRoute
        '
        Lbl_DeliveryRoute.AutoSize = True
        Lbl_DeliveryRoute.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_DeliveryRoute.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_DeliveryRoute.Location = New System.Drawing.Point(3, 0)
        Lbl_DeliveryRoute.Name = "Lbl_DeliveryRoute"
        Lbl_DeliveryRoute.Size = New System.Drawing.Size(81, 13)
        Lbl_DeliveryRoute.TabIndex = 162
        Lbl_DeliveryRoute.Text = "Delivery Route"
        '
        'Tlp_SubListEmp
        '
        Tlp_SubListEmp.AutoSize = True
        Tlp_SubListEmp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_SubListEmp.ColumnCount = 2
        Tlp_SubListEmp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_SubListEmp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_SubListEmp.Controls.Add(Me.Label81, 0, 2)
        Tlp_SubListEmp.Controls.Add(Me.Label82, 0, 1)
        Tlp_SubListEmp.Controls.Add(Me.Txt_SubListEmpDetail, 1, 2)
        Tlp_SubListEmp.Controls.Add(Me.Txt_SubListEmpName, 1, 1)
        Tlp_SubListEmp.Controls.Add(Me.Txt_SubListEmpId, 1, 0)
        Tlp_SubListEmp.Controls.Add(Me.Label79, 0, 0)
        Tlp_SubListEmp.Location = New System.Drawing.Point(386, 230)
        Tlp_SubListEmp.Margin = New System.Windows.Forms.Padding(0)
        Tlp_SubListEmp.Name = "Tlp_SubListEmp"
        Tlp_SubListEmp.RowCount = 3
        Tlp_SubListEmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_SubListEmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_SubListEmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Tlp_SubListEmp.Size = New System.Drawing.Size(386, 152)
        Tlp_SubListEmp.TabIndex = 19
        '
        'Label81
        '
        Label81.AutoSize = True
        Label81.BackColor = System.Drawing.Color.White
        Label81.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Label81.ForeColor = System.Drawing.Color.MidnightBlue
        Label81.Location = New System.Drawing.Point(3, 52)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(89, 13)
        Label81.TabIndex = 5011
        Label81.Text = "Employee Detail"
        '
        'Label82
        '
        Label82.AutoSize = True
        Label82.BackColor = System.Drawing.Color.White
        Label82.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Label82.ForeColor = System.Drawing.Color.MidnightBlue
        Label82.Location = New System.Drawing.Point(3, 26)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(88, 13)
        Label82.TabIndex = 5011
        Label82.Text = "Employee Name"
        '
        'Txt_SubListEmpDetail
        '
        Txt_SubListEmpDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_SubListEmpDetail.Location = New System.Drawing.Point(104, 55)
        Txt_SubListEmpDetail.MaxLength = 249
        Txt_SubListEmpDetail.Multiline = True
        Txt_SubListEmpDetail.Name = "Txt_SubListEmpDetail"
        Txt_SubListEmpDetail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Txt_SubListEmpDetail.Size = New System.Drawing.Size(279, 94)
        Txt_SubListEmpDetail.TabIndex = 6
        '
        'Txt_SubListEmpName
        '
        Txt_SubListEmpName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_SubListEmpName.Location = New System.Drawing.Point(104, 29)
        Txt_SubListEmpName.MaxLength = 249
        Txt_SubListEmpName.Name = "Txt_SubListEmpName"
        Txt_SubListEmpName.Size = New System.Drawing.Size(279, 22)
        Txt_SubListEmpName.TabIndex = 7
        '
        'Txt_SubListEmpId
        '
        Txt_SubListEmpId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_SubListEmpId.Location = New System.Drawing.Point(104, 3)
        Txt_SubListEmpId.MaxLength = 249
        Txt_SubListEmpId.Name = "Txt_SubListEmpId"
        Txt_SubListEmpId.Size = New System.Drawing.Size(98, 22)
        Txt_SubListEmpId.TabIndex = 5012
        '
        'Label79
        '
        Label79.AutoSize = True
        Label79.BackColor = System.Drawing.Color.White
        Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Label79.ForeColor = System.Drawing.Color.MidnightBlue
        Label79.Location = New System.Drawing.Point(3, 0)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(72, 13)
        Label79.TabIndex = 5012
        Label79.Text = "Employee Id."
        '
        'Tlp_LastBillDetail
        '
        Tlp_LastBillDetail.AutoSize = True
        Tlp_LastBillDetail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_LastBillDetail.ColumnCount = 2
        Tlp_LastBillDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_LastBillDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_LastBillDetail.Controls.Add(Me.Txt_LastBillDetail, 1, 0)
        Tlp_LastBillDetail.Controls.Add(Me.Lbl_LastBillDetail, 0, 0)
        Tlp_LastBillDetail.Location = New System.Drawing.Point(386, 382)
        Tlp_LastBillDetail.Margin = New System.Windows.Forms.Padding(0)
        Tlp_LastBillDetail.Name = "Tlp_LastBillDetail"
        Tlp_LastBillDetail.RowCount = 1
        Tlp_LastBillDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_LastBillDetail.Size = New System.Drawing.Size(386, 26)
        Tlp_LastBillDetail.TabIndex = 20
        '
        'Txt_LastBillDetail
        '
        Txt_LastBillDetail.BackColor = System.Drawing.Color.White
        Txt_LastBillDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_LastBillDetail.ForeColor = System.Drawing.Color.Black
        Txt_LastBillDetail.Location = New System.Drawing.Point(104, 0)
        Txt_LastBillDetail.Name = "Txt_LastBillDetail"
        Txt_LastBillDetail.Size = New System.Drawing.Size(274, 22)
        Txt_LastBillDetail.TabIndex = 166
        Txt_LastBillDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LastBillDetail
        '
        Lbl_LastBillDetail.AutoSize = True
        Lbl_LastBillDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_LastBillDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_LastBillDetail.Location = New System.Drawing.Point(3, 0)
        Lbl_LastBillDetail.Name = "Lbl_LastBillDetail"
        Lbl_LastBillDetail.Size = New System.Drawing.Size(78, 13)
        Lbl_LastBillDetail.TabIndex = 162
        Lbl_LastBillDetail.Text = "Last Bill Detail"
        '
        'Tlp_PartyNameCustNameCellNumber
        '
        Tlp_PartyNameCustNameCellNumber.AutoSize = True
        Tlp_PartyNameCustNameCellNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PartyNameCustNameCellNumber.ColumnCount = 2
        Tlp_PartyNameCustNameCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PartyNameCustNameCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_Email, 1, 3)
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_Email, 0, 3)
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_CellNumber, 1, 2)
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_CellNumber, 0, 2)
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_Address, 1, 1)
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_Address, 0, 1)
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_Name, 0, 0)
        Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_Name, 1, 0)
        Tlp_PartyNameCustNameCellNumber.Location = New System.Drawing.Point(772, 0)
        Tlp_PartyNameCustNameCellNumber.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PartyNameCustNameCellNumber.Name = "Tlp_PartyNameCustNameCellNumber"
        Tlp_PartyNameCustNameCellNumber.RowCount = 4
        Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyNameCustNameCellNumber.Size = New System.Drawing.Size(386, 104)
        Tlp_PartyNameCustNameCellNumber.TabIndex = 21
        '
        'Txt_Email
        '
        Txt_Email.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_Email.Location = New System.Drawing.Point(104, 81)
        Txt_Email.MaxLength = 249
        Txt_Email.Name = "Txt_Email"
        Txt_Email.Size = New System.Drawing.Size(279, 22)
        Txt_Email.TabIndex = 9
        '
        'Lbl_Email
        '
        Lbl_Email.AutoSize = True
        Lbl_Email.BackColor = System.Drawing.Color.White
        Lbl_Email.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Lbl_Email.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_Email.Location = New System.Drawing.Point(3, 78)
        Lbl_Email.Name = "Lbl_Email"
        Lbl_Email.Size = New System.Drawing.Size(64, 13)
        Lbl_Email.TabIndex = 5012
        Lbl_Email.Text = "NTN / CNIC"
        '
        'Txt_CellNumber
        '
        Txt_CellNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_CellNumber.Location = New System.Drawing.Point(104, 55)
        Txt_CellNumber.MaxLength = 249
        Txt_CellNumber.Name = "Txt_CellNumber"
        Txt_CellNumber.Size = New System.Drawing.Size(279, 20)
        Txt_CellNumber.TabIndex = 8
        '
        'Lbl_CellNumber
        '
        Lbl_CellNumber.AutoSize = True
        Lbl_CellNumber.BackColor = System.Drawing.Color.White
        Lbl_CellNumber.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Lbl_CellNumber.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_CellNumber.Location = New System.Drawing.Point(3, 52)
        Lbl_CellNumber.Name = "Lbl_CellNumber"
        Lbl_CellNumber.Size = New System.Drawing.Size(70, 13)
        Lbl_CellNumber.TabIndex = 5012
        Lbl_CellNumber.Text = "Cell Number"
        '
        'Txt_Address
        '
        Txt_Address.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_Address.Location = New System.Drawing.Point(104, 29)
        Txt_Address.MaxLength = 249
        Txt_Address.Name = "Txt_Address"
        Txt_Address.Size = New System.Drawing.Size(279, 22)
        Txt_Address.TabIndex = 7
        '
        'Lbl_Address
        '
        Lbl_Address.AutoSize = True
        Lbl_Address.BackColor = System.Drawing.Color.White
        Lbl_Address.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Lbl_Address.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_Address.Location = New System.Drawing.Point(3, 26)
        Lbl_Address.Name = "Lbl_Address"
        Lbl_Address.Size = New System.Drawing.Size(48, 13)
        Lbl_Address.TabIndex = 5011
        Lbl_Address.Text = "Address"
        '
        'Lbl_Name
        '
        Lbl_Name.AutoSize = True
        Lbl_Name.BackColor = System.Drawing.Color.White
        Lbl_Name.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Lbl_Name.ForeColor = System.Drawing.Color.MidnightBlue
        Lbl_Name.Location = New System.Drawing.Point(3, 0)
        Lbl_Name.Name = "Lbl_Name"
        Lbl_Name.Size = New System.Drawing.Size(74, 13)
        Lbl_Name.TabIndex = 5011
        Lbl_Name.Text = "Person Name"
        '
        'Txt_Name
        '
        Txt_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Txt_Name.Location = New System.Drawing.Point(104, 3)
        Txt_Name.MaxLength = 249
        Txt_Name.Name = "Txt_Name"
        Txt_Name.Size = New System.Drawing.Size(279, 20)
        Txt_Name.TabIndex = 6
        '
        'Tlp_PartyType
        '
        Tlp_PartyType.AutoSize = True
        Tlp_PartyType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_PartyType.ColumnCount = 2
        Tlp_PartyType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_PartyType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_PartyType.Controls.Add(Me.Lbl_PartyType, 0, 0)
        Tlp_PartyType.Controls.Add(Me.txt_CustType, 1, 0)
        Tlp_PartyType.Location = New System.Drawing.Point(772, 104)
        Tlp_PartyType.Margin = New System.Windows.Forms.Padding(0)
        Tlp_PartyType.Name = "Tlp_PartyType"
        Tlp_PartyType.RowCount = 1
        Tlp_PartyType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_PartyType.Size = New System.Drawing.Size(386, 26)
        Tlp_PartyType.TabIndex = 22
        '
        'Tlp_CustJob
        '
        Tlp_CustJob.AutoSize = True
        Tlp_CustJob.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_CustJob.ColumnCount = 2
        Tlp_CustJob.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_CustJob.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_CustJob.Controls.Add(Me.Txt_CustJobDetails, 1, 1)
        Tlp_CustJob.Controls.Add(Me.Label45, 0, 0)
        Tlp_CustJob.Controls.Add(Me.SlcMultiCombo_CustJob, 1, 0)
        Tlp_CustJob.Location = New System.Drawing.Point(772, 130)
        Tlp_CustJob.Margin = New System.Windows.Forms.Padding(0)
        Tlp_CustJob.Name = "Tlp_CustJob"
        Tlp_CustJob.RowCount = 2
        Tlp_CustJob.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Tlp_CustJob.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Tlp_CustJob.Size = New System.Drawing.Size(386, 39)
        Tlp_CustJob.TabIndex = 23
        '
        'Txt_CustJobDetails
        '
        Txt_CustJobDetails.AutoSize = True
        Txt_CustJobDetails.BackColor = System.Drawing.Color.White
        Txt_CustJobDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_CustJobDetails.ForeColor = System.Drawing.Color.Black
        Txt_CustJobDetails.Location = New System.Drawing.Point(104, 26)
        Txt_CustJobDetails.Name = "Txt_CustJobDetails"
        Txt_CustJobDetails.Size = New System.Drawing.Size(0, 13)
        Txt_CustJobDetails.TabIndex = 165
        Txt_CustJobDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Label45.AutoSize = True
        Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Label45.Location = New System.Drawing.Point(3, 0)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(25, 13)
        Label45.TabIndex = 162
        Label45.Text = "Job"
        '
        'SlcMultiCombo_CustJob
        '
        SlcMultiCombo_CustJob.BackColor = System.Drawing.Color.Transparent
        SlcMultiCombo_CustJob.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SlcMultiCombo_CustJob.Location = New System.Drawing.Point(104, 3)
        SlcMultiCombo_CustJob.MyId = ""
        SlcMultiCombo_CustJob.MyText = ""
        SlcMultiCombo_CustJob.Name = "SlcMultiCombo_CustJob"
        SlcMultiCombo_CustJob.Size = New System.Drawing.Size(277, 20)
        SlcMultiCombo_CustJob.TabIndex = 5
        '
        'Tlp_ContraAcc
        '
        Tlp_ContraAcc.AutoSize = True
        Tlp_ContraAcc.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_ContraAcc.ColumnCount = 2
        Tlp_ContraAcc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_ContraAcc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_ContraAcc.Controls.Add(Me.Lbl_ContraAcc, 0, 0)
        Tlp_ContraAcc.Controls.Add(Me.SlcMultiCombo_ContraAcc, 1, 0)
        Tlp_ContraAcc.Location = New System.Drawing.Point(772, 169)
        Tlp_ContraAcc.Margin = New System.Windows.Forms.Padding(0)
        Tlp_ContraAcc.Name = "Tlp_ContraAcc"
    End Sub

End Class
