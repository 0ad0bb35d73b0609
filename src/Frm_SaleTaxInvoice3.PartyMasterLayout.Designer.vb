Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.Dt_Delivery.Location = New System.Drawing.Point(104, 3)
        Me.Dt_Delivery.Name = "Dt_Delivery"
        Me.Dt_Delivery.Size = New System.Drawing.Size(177, 22)
        Me.Dt_Delivery.TabIndex = 0
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label50.Location = New System.Drawing.Point(3, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(74, 13)
        Me.Label50.TabIndex = 164
        Me.Label50.Text = "Delivery Date"
        '
        'Txt_DeliveryValidity
        '
        Me.Txt_DeliveryValidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_DeliveryValidity.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DeliveryValidity.Location = New System.Drawing.Point(104, 29)
        Me.Txt_DeliveryValidity.Name = "Txt_DeliveryValidity"
        Me.Txt_DeliveryValidity.Size = New System.Drawing.Size(83, 20)
        Me.Txt_DeliveryValidity.TabIndex = 166
        '
        'Tlp_LetterHead
        '
        Me.Tlp_LetterHead.AutoSize = True
        Me.Tlp_LetterHead.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LetterHead.ColumnCount = 2
        Me.Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LetterHead.Controls.Add(Me.Lbl_LetterHead, 0, 0)
        Me.Tlp_LetterHead.Controls.Add(Me.Cmb_LetterHead, 1, 0)
        Me.Tlp_LetterHead.Location = New System.Drawing.Point(0, 234)
        Me.Tlp_LetterHead.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LetterHead.Name = "Tlp_LetterHead"
        Me.Tlp_LetterHead.RowCount = 1
        Me.Tlp_LetterHead.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LetterHead.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_LetterHead.TabIndex = 10
        '
        'Tlp_Zone
        '
        Me.Tlp_Zone.AutoSize = True
        Me.Tlp_Zone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Zone.ColumnCount = 2
        Me.Tlp_Zone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Zone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Zone.Controls.Add(Me.Lbl_Zone, 0, 0)
        Me.Tlp_Zone.Controls.Add(Me.SlcMultiCombo_Zone, 1, 0)
        Me.Tlp_Zone.Location = New System.Drawing.Point(0, 260)
        Me.Tlp_Zone.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Zone.Name = "Tlp_Zone"
        Me.Tlp_Zone.RowCount = 1
        Me.Tlp_Zone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Zone.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Zone.TabIndex = 11
        '
        'Lbl_Zone
        '
        Me.Lbl_Zone.AutoSize = True
        Me.Lbl_Zone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Zone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Zone.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Zone.Name = "Lbl_Zone"
        Me.Lbl_Zone.Size = New System.Drawing.Size(34, 15)
        Me.Lbl_Zone.TabIndex = 5015
        Me.Lbl_Zone.Text = "Zone"
        '
        'SlcMultiCombo_Zone
        '
        Me.SlcMultiCombo_Zone.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Zone.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_Zone.MyId = ""
        Me.SlcMultiCombo_Zone.MyText = ""
        Me.SlcMultiCombo_Zone.Name = "SlcMultiCombo_Zone"
        Me.SlcMultiCombo_Zone.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Zone.TabIndex = 19
        '
        'Tlp_PartyCode
        '
        Me.Tlp_PartyCode.AutoSize = True
        Me.Tlp_PartyCode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyCode.ColumnCount = 2
        Me.Tlp_PartyCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PartyCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyCode.Controls.Add(Me.Lbl_PartyCode, 0, 0)
        Me.Tlp_PartyCode.Controls.Add(Me.Txt_CustId, 1, 0)
        Me.Tlp_PartyCode.Location = New System.Drawing.Point(0, 286)
        Me.Tlp_PartyCode.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyCode.Name = "Tlp_PartyCode"
        Me.Tlp_PartyCode.RowCount = 1
        Me.Tlp_PartyCode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyCode.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PartyCode.TabIndex = 12
        '
        'Lbl_PartyCode
        '
        Me.Lbl_PartyCode.AutoSize = True
        Me.Lbl_PartyCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyCode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyCode.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyCode.Name = "Lbl_PartyCode"
        Me.Lbl_PartyCode.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_PartyCode.TabIndex = 5010
        Me.Lbl_PartyCode.Text = "Party #"
        '
        'Txt_CustId
        '
        Me.Txt_CustId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CustId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CustId.Name = "Txt_CustId"
        Me.Txt_CustId.Size = New System.Drawing.Size(83, 20)
        Me.Txt_CustId.TabIndex = 4
        '
        'Tlp_PartyName
        '
        Me.Tlp_PartyName.AutoSize = True
        Me.Tlp_PartyName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyName.ColumnCount = 2
        Me.Tlp_PartyName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PartyName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyName.Controls.Add(Me.Txt_CustomerCellNo, 1, 2)
        Me.Tlp_PartyName.Controls.Add(Me.Txt_CustomerDetail, 1, 1)
        Me.Tlp_PartyName.Controls.Add(Me.Lbl_PartyName, 0, 0)
        Me.Tlp_PartyName.Controls.Add(Me.SlcMultiCombo_Customer, 1, 0)
        Me.Tlp_PartyName.Location = New System.Drawing.Point(0, 312)
        Me.Tlp_PartyName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyName.Name = "Tlp_PartyName"
        Me.Tlp_PartyName.RowCount = 3
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_PartyName.Size = New System.Drawing.Size(386, 78)
        Me.Tlp_PartyName.TabIndex = 13
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 5
        '
        'Tlp_SubListEmp
        '
        Me.Tlp_SubListEmp.AutoSize = True
        Me.Tlp_SubListEmp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SubListEmp.ColumnCount = 2
        Me.Tlp_SubListEmp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_SubListEmp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_SubListEmp.Controls.Add(Me.Label81, 0, 2)
        Me.Tlp_SubListEmp.Controls.Add(Me.Label82, 0, 1)
        Me.Tlp_SubListEmp.Controls.Add(Me.Txt_SubListEmpDetail, 1, 2)
        Me.Tlp_SubListEmp.Controls.Add(Me.Txt_SubListEmpName, 1, 1)
        Me.Tlp_SubListEmp.Controls.Add(Me.Txt_SubListEmpId, 1, 0)
        Me.Tlp_SubListEmp.Controls.Add(Me.Label79, 0, 0)
        Me.Tlp_SubListEmp.Location = New System.Drawing.Point(386, 0)
        Me.Tlp_SubListEmp.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SubListEmp.Name = "Tlp_SubListEmp"
        Me.Tlp_SubListEmp.RowCount = 3
        Me.Tlp_SubListEmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubListEmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubListEmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_SubListEmp.Size = New System.Drawing.Size(386, 152)
        Me.Tlp_SubListEmp.TabIndex = 14
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.White
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label81.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label81.Location = New System.Drawing.Point(3, 52)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(89, 13)
        Me.Label81.TabIndex = 5011
        Me.Label81.Text = "Employee Detail"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.White
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label82.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label82.Location = New System.Drawing.Point(3, 26)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(88, 13)
        Me.Label82.TabIndex = 5011
        Me.Label82.Text = "Employee Name"
        '
        'Txt_SubListEmpDetail
        '
        Me.Txt_SubListEmpDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_SubListEmpDetail.Location = New System.Drawing.Point(104, 55)
        Me.Txt_SubListEmpDetail.MaxLength = 249
        Me.Txt_SubListEmpDetail.Multiline = True
        Me.Txt_SubListEmpDetail.Name = "Txt_SubListEmpDetail"
        Me.Txt_SubListEmpDetail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_SubListEmpDetail.Size = New System.Drawing.Size(279, 94)
        Me.Txt_SubListEmpDetail.TabIndex = 6
        '
        'Txt_SubListEmpName
        '
        Me.Txt_SubListEmpName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListEmpName.Location = New System.Drawing.Point(104, 29)
        Me.Txt_SubListEmpName.MaxLength = 249
        Me.Txt_SubListEmpName.Name = "Txt_SubListEmpName"
        Me.Txt_SubListEmpName.Size = New System.Drawing.Size(279, 22)
        Me.Txt_SubListEmpName.TabIndex = 7
        '
        'Txt_SubListEmpId
        '
        Me.Txt_SubListEmpId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubListEmpId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_SubListEmpId.MaxLength = 249
        Me.Txt_SubListEmpId.Name = "Txt_SubListEmpId"
        Me.Txt_SubListEmpId.Size = New System.Drawing.Size(98, 22)
        Me.Txt_SubListEmpId.TabIndex = 5012
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.White
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label79.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label79.Location = New System.Drawing.Point(3, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(72, 13)
        Me.Label79.TabIndex = 5012
        Me.Label79.Text = "Employee Id."
        '
        'Tlp_LastBillDetail
        '
        Me.Tlp_LastBillDetail.AutoSize = True
        Me.Tlp_LastBillDetail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LastBillDetail.ColumnCount = 2
        Me.Tlp_LastBillDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LastBillDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LastBillDetail.Controls.Add(Me.Txt_LastBillDetail, 1, 0)
        Me.Tlp_LastBillDetail.Controls.Add(Me.Lbl_LastBillDetail, 0, 0)
        Me.Tlp_LastBillDetail.Location = New System.Drawing.Point(386, 152)
        Me.Tlp_LastBillDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LastBillDetail.Name = "Tlp_LastBillDetail"
        Me.Tlp_LastBillDetail.RowCount = 1
        Me.Tlp_LastBillDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastBillDetail.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_LastBillDetail.TabIndex = 14
        '
        'Txt_LastBillDetail
        '
        Me.Txt_LastBillDetail.BackColor = System.Drawing.Color.White
        Me.Txt_LastBillDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LastBillDetail.ForeColor = System.Drawing.Color.Black
        Me.Txt_LastBillDetail.Location = New System.Drawing.Point(104, 0)
        Me.Txt_LastBillDetail.Name = "Txt_LastBillDetail"
        Me.Txt_LastBillDetail.Size = New System.Drawing.Size(274, 22)
        Me.Txt_LastBillDetail.TabIndex = 166
        Me.Txt_LastBillDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LastBillDetail
        '
        Me.Lbl_LastBillDetail.AutoSize = True
        Me.Lbl_LastBillDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LastBillDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LastBillDetail.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LastBillDetail.Name = "Lbl_LastBillDetail"
        Me.Lbl_LastBillDetail.Size = New System.Drawing.Size(79, 13)
        Me.Lbl_LastBillDetail.TabIndex = 162
        Me.Lbl_LastBillDetail.Text = "Last Bill Detail"
        '
        'Tlp_PartyNameCustNameCellNumber
        '
        Me.Tlp_PartyNameCustNameCellNumber.AutoSize = True
        Me.Tlp_PartyNameCustNameCellNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyNameCustNameCellNumber.ColumnCount = 2
        Me.Tlp_PartyNameCustNameCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PartyNameCustNameCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_Email, 1, 3)
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_Email, 0, 3)
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_CellNumber, 1, 2)
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_CellNumber, 0, 2)
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_Address, 1, 1)
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_Address, 0, 1)
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Lbl_Name, 0, 0)
        Me.Tlp_PartyNameCustNameCellNumber.Controls.Add(Me.Txt_Name, 1, 0)
        Me.Tlp_PartyNameCustNameCellNumber.Location = New System.Drawing.Point(386, 178)
        Me.Tlp_PartyNameCustNameCellNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyNameCustNameCellNumber.Name = "Tlp_PartyNameCustNameCellNumber"
        Me.Tlp_PartyNameCustNameCellNumber.RowCount = 4
        Me.Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyNameCustNameCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyNameCustNameCellNumber.Size = New System.Drawing.Size(386, 104)
        Me.Tlp_PartyNameCustNameCellNumber.TabIndex = 15
        '
        'Txt_Email
        '
        Me.Txt_Email.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Email.Location = New System.Drawing.Point(104, 81)
        Me.Txt_Email.MaxLength = 249
        Me.Txt_Email.Name = "Txt_Email"
        Me.Txt_Email.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Email.TabIndex = 9
        '
        'Lbl_Email
        '
        Me.Lbl_Email.AutoSize = True
        Me.Lbl_Email.BackColor = System.Drawing.Color.White
        Me.Lbl_Email.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Email.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Email.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_Email.Name = "Lbl_Email"
        Me.Lbl_Email.Size = New System.Drawing.Size(63, 13)
        Me.Lbl_Email.TabIndex = 5012
        Me.Lbl_Email.Text = "NTN / CNIC"
        '
        'Txt_CellNumber
        '
        Me.Txt_CellNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_CellNumber.Location = New System.Drawing.Point(104, 55)
        Me.Txt_CellNumber.MaxLength = 249
        Me.Txt_CellNumber.Name = "Txt_CellNumber"
        Me.Txt_CellNumber.Size = New System.Drawing.Size(279, 20)
        Me.Txt_CellNumber.TabIndex = 8
        '
        'Lbl_CellNumber
        '
        Me.Lbl_CellNumber.AutoSize = True
        Me.Lbl_CellNumber.BackColor = System.Drawing.Color.White
        Me.Lbl_CellNumber.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_CellNumber.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CellNumber.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_CellNumber.Name = "Lbl_CellNumber"
        Me.Lbl_CellNumber.Size = New System.Drawing.Size(70, 13)
        Me.Lbl_CellNumber.TabIndex = 5012
        Me.Lbl_CellNumber.Text = "Cell Number"
        '
        'Txt_Address
        '
        Me.Txt_Address.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Address.Location = New System.Drawing.Point(104, 29)
        Me.Txt_Address.MaxLength = 249
        Me.Txt_Address.Name = "Txt_Address"
        Me.Txt_Address.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Address.TabIndex = 7
        '
        'Lbl_Address
        '
        Me.Lbl_Address.AutoSize = True
        Me.Lbl_Address.BackColor = System.Drawing.Color.White
        Me.Lbl_Address.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Address.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Address.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_Address.Name = "Lbl_Address"
        Me.Lbl_Address.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Address.TabIndex = 5011
        Me.Lbl_Address.Text = "Address"
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.White
        Me.Lbl_Name.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Name.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Name.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_Name.TabIndex = 5011
        Me.Lbl_Name.Text = "Person Name"
        '
        'Txt_Name
        '
        Me.Txt_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_Name.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Name.MaxLength = 249
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.Size = New System.Drawing.Size(279, 20)
        Me.Txt_Name.TabIndex = 6
        '
        'Tlp_PartyType
        '
        Me.Tlp_PartyType.AutoSize = True
        Me.Tlp_PartyType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyType.ColumnCount = 2
        Me.Tlp_PartyType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PartyType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyType.Controls.Add(Me.Lbl_PartyType, 0, 0)
        Me.Tlp_PartyType.Controls.Add(Me.txt_CustType, 1, 0)
        Me.Tlp_PartyType.Location = New System.Drawing.Point(386, 282)
        Me.Tlp_PartyType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyType.Name = "Tlp_PartyType"
        Me.Tlp_PartyType.RowCount = 1
        Me.Tlp_PartyType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyType.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PartyType.TabIndex = 16
        '
        'Tlp_CreditLimit
        '
        Me.Tlp_CreditLimit.AutoSize = True
        Me.Tlp_CreditLimit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CreditLimit.ColumnCount = 2
        Me.Tlp_CreditLimit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CreditLimit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CreditLimit.Controls.Add(Me.Lbl_CreditLimit, 0, 0)
        Me.Tlp_CreditLimit.Controls.Add(Me.Txt_CreditLimit, 1, 0)
        Me.Tlp_CreditLimit.Location = New System.Drawing.Point(386, 308)
        Me.Tlp_CreditLimit.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CreditLimit.Name = "Tlp_CreditLimit"
        Me.Tlp_CreditLimit.RowCount = 1
        Me.Tlp_CreditLimit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CreditLimit.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_CreditLimit.TabIndex = 19
        '
        'Lbl_CreditLimit
        '
        Me.Lbl_CreditLimit.AutoSize = True
        Me.Lbl_CreditLimit.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CreditLimit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CreditLimit.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CreditLimit.Name = "Lbl_CreditLimit"
        Me.Lbl_CreditLimit.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_CreditLimit.TabIndex = 189
        Me.Lbl_CreditLimit.Text = "Credit Limit"
        '
        'Txt_CreditLimit
        '
        Me.Txt_CreditLimit.BackColor = System.Drawing.Color.White
        Me.Txt_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CreditLimit.ForeColor = System.Drawing.Color.Black
        Me.Txt_CreditLimit.Location = New System.Drawing.Point(104, 0)
        Me.Txt_CreditLimit.Name = "Txt_CreditLimit"
        Me.Txt_CreditLimit.Size = New System.Drawing.Size(274, 22)
        Me.Txt_CreditLimit.TabIndex = 7
        Me.Txt_CreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_CustJob
        '
        Me.Tlp_CustJob.AutoSize = True
        Me.Tlp_CustJob.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustJob.ColumnCount = 2
        Me.Tlp_CustJob.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CustJob.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CustJob.Controls.Add(Me.Txt_CustJobDetails, 1, 1)
        Me.Tlp_CustJob.Controls.Add(Me.Label45, 0, 0)
        Me.Tlp_CustJob.Controls.Add(Me.SlcMultiCombo_CustJob, 1, 0)
        Me.Tlp_CustJob.Location = New System.Drawing.Point(386, 334)
        Me.Tlp_CustJob.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustJob.Name = "Tlp_CustJob"
        Me.Tlp_CustJob.RowCount = 2
        Me.Tlp_CustJob.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustJob.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_CustJob.Size = New System.Drawing.Size(386, 39)
        Me.Tlp_CustJob.TabIndex = 19
        '
        'Txt_CustJobDetails
        '
        Me.Txt_CustJobDetails.AutoSize = True
        Me.Txt_CustJobDetails.BackColor = System.Drawing.Color.White
        Me.Txt_CustJobDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustJobDetails.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustJobDetails.Location = New System.Drawing.Point(104, 26)
        Me.Txt_CustJobDetails.Name = "Txt_CustJobDetails"
        Me.Txt_CustJobDetails.Size = New System.Drawing.Size(0, 13)
        Me.Txt_CustJobDetails.TabIndex = 165
        Me.Txt_CustJobDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(3, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(25, 13)
        Me.Label45.TabIndex = 162
        Me.Label45.Text = "Job"
        '
        'SlcMultiCombo_CustJob
        '
        Me.SlcMultiCombo_CustJob.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustJob.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustJob.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_CustJob.MyId = ""
        Me.SlcMultiCombo_CustJob.MyText = ""
        Me.SlcMultiCombo_CustJob.Name = "SlcMultiCombo_CustJob"
        Me.SlcMultiCombo_CustJob.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustJob.TabIndex = 5
        '
        'Tlp_ContraAcc
        '
        Me.Tlp_ContraAcc.AutoSize = True
        Me.Tlp_ContraAcc.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ContraAcc.ColumnCount = 2
        Me.Tlp_ContraAcc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_ContraAcc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_ContraAcc.Controls.Add(Me.Lbl_ContraAcc, 0, 0)
        Me.Tlp_ContraAcc.Controls.Add(Me.SlcMultiCombo_ContraAcc, 1, 0)
        Me.Tlp_ContraAcc.Location = New System.Drawing.Point(386, 373)
        Me.Tlp_ContraAcc.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ContraAcc.Name = "Tlp_ContraAcc"
        Me.Tlp_ContraAcc.RowCount = 1
        Me.Tlp_ContraAcc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ContraAcc.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_ContraAcc.TabIndex = 20
        '
        'Lbl_ContraAcc
        '
        Me.Lbl_ContraAcc.AutoSize = True
        Me.Lbl_ContraAcc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ContraAcc.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ContraAcc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ContraAcc.Name = "Lbl_ContraAcc"
        Me.Lbl_ContraAcc.Size = New System.Drawing.Size(68, 15)
        Me.Lbl_ContraAcc.TabIndex = 5015
        Me.Lbl_ContraAcc.Text = "Contra A/c."
        '
        'SlcMultiCombo_ContraAcc
        '
        Me.SlcMultiCombo_ContraAcc.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraAcc.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_ContraAcc.MyId = ""
        Me.SlcMultiCombo_ContraAcc.MyText = ""
        Me.SlcMultiCombo_ContraAcc.Name = "SlcMultiCombo_ContraAcc"
        Me.SlcMultiCombo_ContraAcc.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraAcc.TabIndex = 19
        '
        'Tlp_Driver
        '
        Me.Tlp_Driver.AutoSize = True
        Me.Tlp_Driver.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Driver.ColumnCount = 2
        Me.Tlp_Driver.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Driver.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Driver.Controls.Add(Me.Lbl_Driver, 0, 0)
        Me.Tlp_Driver.Controls.Add(Me.Cmb_Driver, 1, 0)
        Me.Tlp_Driver.Location = New System.Drawing.Point(772, 0)
        Me.Tlp_Driver.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Driver.Name = "Tlp_Driver"
        Me.Tlp_Driver.RowCount = 1
        Me.Tlp_Driver.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Driver.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Driver.TabIndex = 21
        '
        'Lbl_Driver
        '
        Me.Lbl_Driver.AutoSize = True
        Me.Lbl_Driver.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Driver.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Driver.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Driver.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Driver.Name = "Lbl_Driver"
        Me.Lbl_Driver.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Driver.TabIndex = 185
        Me.Lbl_Driver.Text = "Driver"
        '
        'Cmb_Driver
        '
        Me.Cmb_Driver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Driver.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Driver.FormattingEnabled = True
        Me.Cmb_Driver.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Driver.Name = "Cmb_Driver"
        Me.Cmb_Driver.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_Driver.TabIndex = 11
        '
        'Tlp_Rep
        '
        Me.Tlp_Rep.AutoSize = True
        Me.Tlp_Rep.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Rep.ColumnCount = 2
        Me.Tlp_Rep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Rep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Rep.Controls.Add(Me.lbl_Representative, 0, 0)
        Me.Tlp_Rep.Controls.Add(Me.Cmb_Representative, 1, 0)
        Me.Tlp_Rep.Location = New System.Drawing.Point(772, 26)
        Me.Tlp_Rep.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rep.Name = "Tlp_Rep"
        Me.Tlp_Rep.RowCount = 1
        Me.Tlp_Rep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Rep.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Rep.TabIndex = 22
        '
        'Tlp_Middleman
        '
        Me.Tlp_Middleman.AutoSize = True
        Me.Tlp_Middleman.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Middleman.ColumnCount = 2
        Me.Tlp_Middleman.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Middleman.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Middleman.Controls.Add(Me.lbl_Middleman, 0, 0)
        Me.Tlp_Middleman.Controls.Add(Me.Cmb_Middleman, 1, 0)
        Me.Tlp_Middleman.Location = New System.Drawing.Point(772, 52)
        Me.Tlp_Middleman.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Middleman.Name = "Tlp_Middleman"
        Me.Tlp_Middleman.RowCount = 1
        Me.Tlp_Middleman.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Middleman.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Middleman.TabIndex = 23
        '
        'Tlp_Vehicle
        '
        Me.Tlp_Vehicle.AutoSize = True
        Me.Tlp_Vehicle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Vehicle.ColumnCount = 2
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Vehicle.Controls.Add(Me.Lbl_Vehicle, 0, 0)
        Me.Tlp_Vehicle.Controls.Add(Me.Txt_Vehicle, 1, 0)
        Me.Tlp_Vehicle.Location = New System.Drawing.Point(772, 78)
        Me.Tlp_Vehicle.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Vehicle.Name = "Tlp_Vehicle"
        Me.Tlp_Vehicle.RowCount = 1
        Me.Tlp_Vehicle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Vehicle.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Vehicle.TabIndex = 24
        '
        'Tlp_Freight
        '
        Me.Tlp_Freight.AutoSize = True
        Me.Tlp_Freight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Freight.ColumnCount = 2
        Me.Tlp_Freight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Freight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Freight.Controls.Add(Me.Txt_FreightCharges, 1, 1)
        Me.Tlp_Freight.Controls.Add(Me.lbl_FreightAmount, 0, 1)
        Me.Tlp_Freight.Controls.Add(Me.Lbl_FreightAccount, 0, 0)
        Me.Tlp_Freight.Controls.Add(Me.Cmb_FreightAccount, 1, 0)
        Me.Tlp_Freight.Location = New System.Drawing.Point(772, 104)
        Me.Tlp_Freight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Freight.Name = "Tlp_Freight"
        Me.Tlp_Freight.RowCount = 2
        Me.Tlp_Freight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Freight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Freight.Size = New System.Drawing.Size(386, 52)
        Me.Tlp_Freight.TabIndex = 25
        '
        'Tlp_PaymentTerms
        '
        Me.Tlp_PaymentTerms.AutoSize = True
        Me.Tlp_PaymentTerms.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PaymentTerms.ColumnCount = 2
        Me.Tlp_PaymentTerms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PaymentTerms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PaymentTerms.Controls.Add(Me.Lbl_PaymentTerms, 0, 0)
        Me.Tlp_PaymentTerms.Controls.Add(Me.Cmb_PaymentTerms, 1, 0)
        Me.Tlp_PaymentTerms.Location = New System.Drawing.Point(772, 156)
        Me.Tlp_PaymentTerms.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PaymentTerms.Name = "Tlp_PaymentTerms"
        Me.Tlp_PaymentTerms.RowCount = 1
        Me.Tlp_PaymentTerms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PaymentTerms.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PaymentTerms.TabIndex = 26
        '
        'Tlp_Currency
        '
        Me.Tlp_Currency.AutoSize = True
        Me.Tlp_Currency.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Currency.ColumnCount = 5
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Currency.Controls.Add(Me.Label43, 2, 0)
        Me.Tlp_Currency.Controls.Add(Me.Lbl_Currency, 0, 0)
        Me.Tlp_Currency.Controls.Add(Me.Cmb_CurrExchangeRate, 4, 0)
        Me.Tlp_Currency.Controls.Add(Me.Txt_ExchangeRate, 3, 0)
        Me.Tlp_Currency.Controls.Add(Me.Cmb_Currency, 1, 0)
        Me.Tlp_Currency.Location = New System.Drawing.Point(772, 182)
        Me.Tlp_Currency.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Currency.Name = "Tlp_Currency"
        Me.Tlp_Currency.RowCount = 1
        Me.Tlp_Currency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Currency.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Currency.TabIndex = 27
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Location = New System.Drawing.Point(185, 6)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 13)
        Me.Label43.TabIndex = 175
        Me.Label43.Text = "Exch. @"
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Currency.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_Currency.TabIndex = 184
        Me.Lbl_Currency.Text = "Currency"
        '
        'Cmb_CurrExchangeRate
        '
        Me.Cmb_CurrExchangeRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CurrExchangeRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CurrExchangeRate.FormattingEnabled = True
        Me.Cmb_CurrExchangeRate.Location = New System.Drawing.Point(319, 3)
        Me.Cmb_CurrExchangeRate.Name = "Cmb_CurrExchangeRate"
        Me.Cmb_CurrExchangeRate.Size = New System.Drawing.Size(64, 21)
        Me.Cmb_CurrExchangeRate.TabIndex = 19
        '
        'Txt_ExchangeRate
        '
        Me.Txt_ExchangeRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ExchangeRate.Location = New System.Drawing.Point(249, 3)
        Me.Txt_ExchangeRate.MaxLength = 249
        Me.Txt_ExchangeRate.Name = "Txt_ExchangeRate"
        Me.Txt_ExchangeRate.Size = New System.Drawing.Size(64, 22)
        Me.Txt_ExchangeRate.TabIndex = 18
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Currency.FormattingEnabled = True
        Me.Cmb_Currency.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(64, 21)
        Me.Cmb_Currency.TabIndex = 17
        '
        'Tlp_AgainstVoucher0
        '
        Me.Tlp_AgainstVoucher0.AutoSize = True
        Me.Tlp_AgainstVoucher0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_AgainstVoucher0.ColumnCount = 2
        Me.Tlp_AgainstVoucher0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_AgainstVoucher0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_AgainstVoucher0.Controls.Add(Me.Lbl_AgainstVoucher0, 0, 0)
        Me.Tlp_AgainstVoucher0.Controls.Add(Me.cmb_AgainstVoucher, 1, 0)
        Me.Tlp_AgainstVoucher0.Location = New System.Drawing.Point(772, 208)
        Me.Tlp_AgainstVoucher0.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_AgainstVoucher0.Name = "Tlp_AgainstVoucher0"
        Me.Tlp_AgainstVoucher0.RowCount = 1
        Me.Tlp_AgainstVoucher0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_AgainstVoucher0.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_AgainstVoucher0.TabIndex = 29
        '
        'Lbl_AgainstVoucher0
        '
        Me.Lbl_AgainstVoucher0.AutoSize = True
        Me.Lbl_AgainstVoucher0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher0.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher0.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AgainstVoucher0.Name = "Lbl_AgainstVoucher0"
        Me.Lbl_AgainstVoucher0.Size = New System.Drawing.Size(93, 15)
        Me.Lbl_AgainstVoucher0.TabIndex = 5012
        Me.Lbl_AgainstVoucher0.Text = "Against Voucher"
        '
        'cmb_AgainstVoucher
        '
        Me.cmb_AgainstVoucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AgainstVoucher.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AgainstVoucher.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmb_AgainstVoucher.FormattingEnabled = True
        Me.cmb_AgainstVoucher.Location = New System.Drawing.Point(104, 3)
        Me.cmb_AgainstVoucher.Name = "cmb_AgainstVoucher"
        Me.cmb_AgainstVoucher.Size = New System.Drawing.Size(279, 23)
        Me.cmb_AgainstVoucher.TabIndex = 18
        '
        'Tlp_AgainstVoucher1
        '
        Me.Tlp_AgainstVoucher1.AutoSize = True
        Me.Tlp_AgainstVoucher1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_AgainstVoucher1.ColumnCount = 2
        Me.Tlp_AgainstVoucher1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_AgainstVoucher1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_AgainstVoucher1.Controls.Add(Me.Lbl_AgainstVoucher1, 0, 0)
        Me.Tlp_AgainstVoucher1.Controls.Add(Me.SlcMultiCombo_AgainstVoucher, 1, 0)
        Me.Tlp_AgainstVoucher1.Location = New System.Drawing.Point(772, 234)
        Me.Tlp_AgainstVoucher1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_AgainstVoucher1.Name = "Tlp_AgainstVoucher1"
        Me.Tlp_AgainstVoucher1.RowCount = 1
        Me.Tlp_AgainstVoucher1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_AgainstVoucher1.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_AgainstVoucher1.TabIndex = 30
        '
        'Lbl_AgainstVoucher1
        '
        Me.Lbl_AgainstVoucher1.AutoSize = True
        Me.Lbl_AgainstVoucher1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AgainstVoucher1.Name = "Lbl_AgainstVoucher1"
        Me.Lbl_AgainstVoucher1.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_AgainstVoucher1.TabIndex = 5015
        Me.Lbl_AgainstVoucher1.Text = "Against #"
        '
        'SlcMultiCombo_AgainstVoucher
        '
        Me.SlcMultiCombo_AgainstVoucher.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_AgainstVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_AgainstVoucher.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_AgainstVoucher.MyId = ""
        Me.SlcMultiCombo_AgainstVoucher.MyText = ""
        Me.SlcMultiCombo_AgainstVoucher.Name = "SlcMultiCombo_AgainstVoucher"
        Me.SlcMultiCombo_AgainstVoucher.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_AgainstVoucher.TabIndex = 19
        '
        'Tlp_Validity
        '
        Me.Tlp_Validity.AutoSize = True
        Me.Tlp_Validity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Validity.ColumnCount = 2
        Me.Tlp_Validity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Validity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Validity.Controls.Add(Me.Lbl_Validity, 0, 0)
        Me.Tlp_Validity.Controls.Add(Me.Txt_Validity, 1, 0)
        Me.Tlp_Validity.Location = New System.Drawing.Point(772, 260)
        Me.Tlp_Validity.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Validity.Name = "Tlp_Validity"
        Me.Tlp_Validity.RowCount = 1
        Me.Tlp_Validity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.Tlp_Validity.Size = New System.Drawing.Size(386, 54)
        Me.Tlp_Validity.TabIndex = 31
        '
        'Lbl_Validity
        '
        Me.Lbl_Validity.AutoSize = True
        Me.Lbl_Validity.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Validity.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Validity.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Validity.Name = "Lbl_Validity"
        Me.Lbl_Validity.Size = New System.Drawing.Size(45, 15)
        Me.Lbl_Validity.TabIndex = 5016
        Me.Lbl_Validity.Text = "Validity"
        '
        'Txt_Validity
        '
        Me.Txt_Validity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Validity.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Validity.MaxLength = 10000
        Me.Txt_Validity.Multiline = True
        Me.Txt_Validity.Name = "Txt_Validity"
        Me.Txt_Validity.Size = New System.Drawing.Size(279, 48)
        Me.Txt_Validity.TabIndex = 20
        '
        'Tlp_Delivery
        '
        Me.Tlp_Delivery.AutoSize = True
        Me.Tlp_Delivery.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Delivery.ColumnCount = 2
        Me.Tlp_Delivery.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Delivery.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Delivery.Controls.Add(Me.Lbl_Delivery, 0, 0)
        Me.Tlp_Delivery.Controls.Add(Me.Txt_Delivery, 1, 0)
        Me.Tlp_Delivery.Location = New System.Drawing.Point(772, 314)
        Me.Tlp_Delivery.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Delivery.Name = "Tlp_Delivery"
        Me.Tlp_Delivery.RowCount = 1
        Me.Tlp_Delivery.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.Tlp_Delivery.Size = New System.Drawing.Size(386, 54)
        Me.Tlp_Delivery.TabIndex = 32
        '
        'Lbl_Delivery
        '
        Me.Lbl_Delivery.AutoSize = True
        Me.Lbl_Delivery.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Delivery.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Delivery.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Delivery.Name = "Lbl_Delivery"
        Me.Lbl_Delivery.Size = New System.Drawing.Size(49, 15)
        Me.Lbl_Delivery.TabIndex = 5017
        Me.Lbl_Delivery.Text = "Delivery"
        '
        'Txt_Delivery
        '
        Me.Txt_Delivery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Delivery.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Delivery.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Delivery.MaxLength = 10000
        Me.Txt_Delivery.Multiline = True
        Me.Txt_Delivery.Name = "Txt_Delivery"
        Me.Txt_Delivery.Size = New System.Drawing.Size(279, 48)
        Me.Txt_Delivery.TabIndex = 21
        '
        'Tlp_Remarks
        '
        Me.Tlp_Remarks.AutoSize = True
        Me.Tlp_Remarks.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Remarks.ColumnCount = 2
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Remarks.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.Tlp_Remarks.Controls.Add(Me.lbl_Remarks, 0, 0)
        Me.Tlp_Remarks.Location = New System.Drawing.Point(1158, 0)
        Me.Tlp_Remarks.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Remarks.Name = "Tlp_Remarks"
        Me.Tlp_Remarks.RowCount = 1
        Me.Tlp_Remarks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.Tlp_Remarks.Size = New System.Drawing.Size(386, 54)
        Me.Tlp_Remarks.TabIndex = 33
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
        Me.Tlp_PercentToAdd.Location = New System.Drawing.Point(1158, 54)
        Me.Tlp_PercentToAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PercentToAdd.Name = "Tlp_PercentToAdd"
        Me.Tlp_PercentToAdd.RowCount = 1
        Me.Tlp_PercentToAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PercentToAdd.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PercentToAdd.TabIndex = 34
        '
        'Lbl_PercentToAdd
        '
        Me.Lbl_PercentToAdd.AutoSize = True
        Me.Lbl_PercentToAdd.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PercentToAdd.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PercentToAdd.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PercentToAdd.Name = "Lbl_PercentToAdd"
        Me.Lbl_PercentToAdd.Size = New System.Drawing.Size(10, 13)
        Me.Lbl_PercentToAdd.TabIndex = 158
        Me.Lbl_PercentToAdd.Text = "."
        '
        'Opt_PercentToAdd5
        '
        Me.Opt_PercentToAdd5.AutoSize = True
        Me.Opt_PercentToAdd5.Location = New System.Drawing.Point(234, 3)
        Me.Opt_PercentToAdd5.Name = "Opt_PercentToAdd5"
        Me.Opt_PercentToAdd5.Size = New System.Drawing.Size(40, 20)
        Me.Opt_PercentToAdd5.TabIndex = 40
        Me.Opt_PercentToAdd5.Text = "10"
        Me.Opt_PercentToAdd5.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd4
        '
        Me.Opt_PercentToAdd4.AutoSize = True
        Me.Opt_PercentToAdd4.Location = New System.Drawing.Point(195, 3)
        Me.Opt_PercentToAdd4.Name = "Opt_PercentToAdd4"

    End Sub

End Class
