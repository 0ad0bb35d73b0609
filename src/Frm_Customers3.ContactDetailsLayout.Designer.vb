Partial Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'Cmb_Gender
        '
        Me.Cmb_Gender.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Gender.FormattingEnabled = True
        Me.Cmb_Gender.Items.AddRange(New Object() {"Year", "Month"})
        Me.Cmb_Gender.Location = New System.Drawing.Point(162, 383)
        Me.Cmb_Gender.Name = "Cmb_Gender"
        Me.Cmb_Gender.Size = New System.Drawing.Size(180, 28)
        Me.Cmb_Gender.TabIndex = 11
        '
        'Lbl_Gender
        '
        Me.Lbl_Gender.AutoSize = True
        Me.Lbl_Gender.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Gender.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Gender.Location = New System.Drawing.Point(3, 380)
        Me.Lbl_Gender.Name = "Lbl_Gender"
        Me.Lbl_Gender.Size = New System.Drawing.Size(57, 20)
        Me.Lbl_Gender.TabIndex = 13009
        Me.Lbl_Gender.Text = "Gender"
        Me.Lbl_Gender.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_DOB
        '
        Me.Dt_DOB.CustomFormat = "MMM dd, yyyy"
        Me.Dt_DOB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_DOB.Location = New System.Drawing.Point(162, 415)
        Me.Dt_DOB.Name = "Dt_DOB"
        Me.Dt_DOB.Size = New System.Drawing.Size(129, 25)
        Me.Dt_DOB.TabIndex = 12
        Me.Dt_DOB.TabStop = False
        Me.Dt_DOB.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Lbl_DOB
        '
        Me.Lbl_DOB.AutoSize = True
        Me.Lbl_DOB.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DOB.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DOB.Location = New System.Drawing.Point(3, 412)
        Me.Lbl_DOB.Name = "Lbl_DOB"
        Me.Lbl_DOB.Size = New System.Drawing.Size(94, 20)
        Me.Lbl_DOB.TabIndex = 13008
        Me.Lbl_DOB.Text = "Date of Birth"
        Me.Lbl_DOB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Age
        '
        Me.Lbl_Age.AutoSize = True
        Me.Lbl_Age.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Age.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Age.Location = New System.Drawing.Point(3, 348)
        Me.Lbl_Age.Name = "Lbl_Age"
        Me.Lbl_Age.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_Age.TabIndex = 13008
        Me.Lbl_Age.Text = "Age"
        Me.Lbl_Age.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Salutation
        '
        Me.Cmb_Salutation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Salutation.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Salutation.FormattingEnabled = True
        Me.Cmb_Salutation.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_Salutation.Location = New System.Drawing.Point(162, 99)
        Me.Cmb_Salutation.Name = "Cmb_Salutation"
        Me.Cmb_Salutation.Size = New System.Drawing.Size(124, 28)
        Me.Cmb_Salutation.TabIndex = 3
        '
        'Lbl_Salutation
        '
        Me.Lbl_Salutation.AutoSize = True
        Me.Lbl_Salutation.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Salutation.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Salutation.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_Salutation.Name = "Lbl_Salutation"
        Me.Lbl_Salutation.Size = New System.Drawing.Size(76, 20)
        Me.Lbl_Salutation.TabIndex = 13015
        Me.Lbl_Salutation.Text = "Salutation"
        Me.Lbl_Salutation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Relation
        '
        Me.Lbl_Relation.AutoSize = True
        Me.Lbl_Relation.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Relation.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Relation.Location = New System.Drawing.Point(3, 224)
        Me.Lbl_Relation.Name = "Lbl_Relation"
        Me.Lbl_Relation.Size = New System.Drawing.Size(64, 20)
        Me.Lbl_Relation.TabIndex = 5006
        Me.Lbl_Relation.Text = "Relation"
        Me.Lbl_Relation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Relation
        '
        Me.Cmb_Relation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Relation.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Relation.FormattingEnabled = True
        Me.Cmb_Relation.Items.AddRange(New Object() {"S/O", "D/O", "W/O"})
        Me.Cmb_Relation.Location = New System.Drawing.Point(162, 227)
        Me.Cmb_Relation.Name = "Cmb_Relation"
        Me.Cmb_Relation.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_Relation.TabIndex = 7
        '
        'Txt_SecondName
        '
        Me.Txt_SecondName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SecondName.Location = New System.Drawing.Point(162, 259)
        Me.Txt_SecondName.MaxLength = 250
        Me.Txt_SecondName.Name = "Txt_SecondName"
        Me.Txt_SecondName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_SecondName.TabIndex = 8
        '
        'Txt_NameUrdu
        '
        Me.Txt_NameUrdu.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NameUrdu.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_NameUrdu.Location = New System.Drawing.Point(162, 195)
        Me.Txt_NameUrdu.Name = "Txt_NameUrdu"
        Me.Txt_NameUrdu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txt_NameUrdu.Size = New System.Drawing.Size(282, 25)
        Me.Txt_NameUrdu.TabIndex = 6
        '
        'Lbl_NameUrdu
        '
        Me.Lbl_NameUrdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_NameUrdu.AutoSize = True
        Me.Lbl_NameUrdu.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NameUrdu.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_NameUrdu.Location = New System.Drawing.Point(66, 198)
        Me.Lbl_NameUrdu.Name = "Lbl_NameUrdu"
        Me.Lbl_NameUrdu.Size = New System.Drawing.Size(27, 20)
        Me.Lbl_NameUrdu.TabIndex = 5005
        Me.Lbl_NameUrdu.Text = "نام"
        '
        'Lbl_Ref
        '
        Me.Lbl_Ref.AutoSize = True
        Me.Lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Ref.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Ref.Location = New System.Drawing.Point(3, 64)
        Me.Lbl_Ref.Name = "Lbl_Ref"
        Me.Lbl_Ref.Size = New System.Drawing.Size(34, 20)
        Me.Lbl_Ref.TabIndex = 13014
        Me.Lbl_Ref.Text = "Ref."
        Me.Lbl_Ref.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(162, 67)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(282, 27)
        Me.Txt_Ref.TabIndex = 2
        '
        'Txt_ContactPerson
        '
        Me.Txt_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ContactPerson.Location = New System.Drawing.Point(162, 131)
        Me.Txt_ContactPerson.MaxLength = 250
        Me.Txt_ContactPerson.Name = "Txt_ContactPerson"
        Me.Txt_ContactPerson.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ContactPerson.TabIndex = 4
        '
        'Lbl_ContactPerson
        '
        Me.Lbl_ContactPerson.AutoSize = True
        Me.Lbl_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ContactPerson.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ContactPerson.Location = New System.Drawing.Point(3, 128)
        Me.Lbl_ContactPerson.Name = "Lbl_ContactPerson"
        Me.Lbl_ContactPerson.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_ContactPerson.TabIndex = 5001
        Me.Lbl_ContactPerson.Text = "Contact Person"
        Me.Lbl_ContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Folio
        '
        Me.Txt_Folio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Folio.Location = New System.Drawing.Point(162, 35)
        Me.Txt_Folio.Name = "Txt_Folio"
        Me.Txt_Folio.Size = New System.Drawing.Size(282, 27)
        Me.Txt_Folio.TabIndex = 1
        '
        'Lbl_Folio
        '
        Me.Lbl_Folio.AutoSize = True
        Me.Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Folio.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Folio.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Size = New System.Drawing.Size(42, 20)
        Me.Lbl_Folio.TabIndex = 13013
        Me.Lbl_Folio.Text = "Folio"
        Me.Lbl_Folio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Zone
        '
        Me.SlcMultiCombo_Zone.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Zone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Zone.Location = New System.Drawing.Point(162, 576)
        Me.SlcMultiCombo_Zone.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Zone.MyId = ""
        Me.SlcMultiCombo_Zone.MyText = ""
        Me.SlcMultiCombo_Zone.Name = "SlcMultiCombo_Zone"
        Me.SlcMultiCombo_Zone.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Zone.TabIndex = 17
        '
        'Lbl_PhoneNo
        '
        Me.Lbl_PhoneNo.AutoSize = True
        Me.Lbl_PhoneNo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PhoneNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_PhoneNo.Location = New System.Drawing.Point(3, 476)
        Me.Lbl_PhoneNo.Name = "Lbl_PhoneNo"
        Me.Lbl_PhoneNo.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_PhoneNo.TabIndex = 13009
        Me.Lbl_PhoneNo.Text = "Phone #"
        Me.Lbl_PhoneNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Email
        '
        Me.Lbl_Email.AutoSize = True
        Me.Lbl_Email.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Email.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Email.Location = New System.Drawing.Point(3, 540)
        Me.Lbl_Email.Name = "Lbl_Email"
        Me.Lbl_Email.Size = New System.Drawing.Size(46, 20)
        Me.Lbl_Email.TabIndex = 13010
        Me.Lbl_Email.Text = "Email"
        Me.Lbl_Email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_SecondName
        '
        Me.Lbl_SecondName.AutoSize = True
        Me.Lbl_SecondName.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_SecondName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_SecondName.Location = New System.Drawing.Point(3, 256)
        Me.Lbl_SecondName.Name = "Lbl_SecondName"
        Me.Lbl_SecondName.Size = New System.Drawing.Size(102, 20)
        Me.Lbl_SecondName.TabIndex = 5005
        Me.Lbl_SecondName.Text = "Second Name"
        Me.Lbl_SecondName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Cmb_Age)
        Me.Panel6.Controls.Add(Me.Txt_Age)
        Me.Panel6.Location = New System.Drawing.Point(159, 348)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(283, 32)
        Me.Panel6.TabIndex = 10
        '
        'Cmb_Age
        '
        Me.Cmb_Age.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Age.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Age.FormattingEnabled = True
        Me.Cmb_Age.Items.AddRange(New Object() {"Year", "Month"})
        Me.Cmb_Age.Location = New System.Drawing.Point(103, 2)
        Me.Cmb_Age.Name = "Cmb_Age"
        Me.Cmb_Age.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_Age.TabIndex = 11
        '
        'Txt_Age
        '
        Me.Txt_Age.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Age.Location = New System.Drawing.Point(3, 2)
        Me.Txt_Age.MaxLength = 250
        Me.Txt_Age.Name = "Txt_Age"
        Me.Txt_Age.Size = New System.Drawing.Size(96, 27)
        Me.Txt_Age.TabIndex = 10
        '
        'Tlp_ShipTo
        '
        Me.Tlp_ShipTo.AutoSize = True
        Me.Tlp_ShipTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ShipTo.BackColor = System.Drawing.Color.White
        Me.Tlp_ShipTo.ColumnCount = 2
        Me.Tlp_ShipTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.Tlp_ShipTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_AddressShipTo, 0, 0)
        Me.Tlp_ShipTo.Controls.Add(Me.Txt_shipto_ContactPerson, 1, 1)
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_shipto_ContactPerson, 0, 1)
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_shipto_name, 0, 2)
        Me.Tlp_ShipTo.Controls.Add(Me.Txt_shipto_name, 1, 2)
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_shipto_address, 0, 3)
        Me.Tlp_ShipTo.Controls.Add(Me.Txt_shipto_address, 1, 3)
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_shipto_cellno, 0, 4)
        Me.Tlp_ShipTo.Controls.Add(Me.Txt_shipto_cellno, 1, 4)
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_shipto_phone, 0, 5)
        Me.Tlp_ShipTo.Controls.Add(Me.Txt_shipto_phone, 1, 5)
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_shipto_fax, 0, 6)
        Me.Tlp_ShipTo.Controls.Add(Me.Txt_shipto_fax, 1, 6)
        Me.Tlp_ShipTo.Controls.Add(Me.Lbl_shipto_email, 0, 7)
        Me.Tlp_ShipTo.Controls.Add(Me.Txt_shipto_email, 1, 7)
        Me.Tlp_ShipTo.Location = New System.Drawing.Point(458, 3)
        Me.Tlp_ShipTo.Name = "Tlp_ShipTo"
        Me.Tlp_ShipTo.RowCount = 8
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ShipTo.Size = New System.Drawing.Size(449, 284)
        Me.Tlp_ShipTo.TabIndex = 1
        '
        'Lbl_AddressShipTo
        '
        Me.Lbl_AddressShipTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_AddressShipTo.AutoSize = True
        Me.Lbl_AddressShipTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_AddressShipTo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_AddressShipTo.Location = New System.Drawing.Point(3, 5)
        Me.Lbl_AddressShipTo.Name = "Lbl_AddressShipTo"
        Me.Lbl_AddressShipTo.Size = New System.Drawing.Size(70, 21)
        Me.Lbl_AddressShipTo.TabIndex = 13011
        Me.Lbl_AddressShipTo.Text = "Ship To:"
        Me.Lbl_AddressShipTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_shipto_ContactPerson
        '
        Me.Txt_shipto_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_shipto_ContactPerson.Location = New System.Drawing.Point(162, 35)
        Me.Txt_shipto_ContactPerson.MaxLength = 250
        Me.Txt_shipto_ContactPerson.Name = "Txt_shipto_ContactPerson"
        Me.Txt_shipto_ContactPerson.Size = New System.Drawing.Size(282, 27)
        Me.Txt_shipto_ContactPerson.TabIndex = 0
        '
        'Lbl_shipto_ContactPerson
        '
        Me.Lbl_shipto_ContactPerson.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_shipto_ContactPerson.AutoSize = True
        Me.Lbl_shipto_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_shipto_ContactPerson.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_shipto_ContactPerson.Location = New System.Drawing.Point(3, 38)
        Me.Lbl_shipto_ContactPerson.Name = "Lbl_shipto_ContactPerson"
        Me.Lbl_shipto_ContactPerson.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_shipto_ContactPerson.TabIndex = 5001
        Me.Lbl_shipto_ContactPerson.Text = "Contact Person"
        Me.Lbl_shipto_ContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_shipto_name
        '
        Me.Lbl_shipto_name.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_shipto_name.AutoSize = True
        Me.Lbl_shipto_name.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_shipto_name.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_shipto_name.Location = New System.Drawing.Point(3, 70)
        Me.Lbl_shipto_name.Name = "Lbl_shipto_name"
        Me.Lbl_shipto_name.Size = New System.Drawing.Size(49, 20)
        Me.Lbl_shipto_name.TabIndex = 5000
        Me.Lbl_shipto_name.Text = "Name"
        Me.Lbl_shipto_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_shipto_name
        '
        Me.Txt_shipto_name.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_shipto_name.Location = New System.Drawing.Point(162, 67)
        Me.Txt_shipto_name.MaxLength = 250
        Me.Txt_shipto_name.Name = "Txt_shipto_name"
        Me.Txt_shipto_name.Size = New System.Drawing.Size(282, 27)
        Me.Txt_shipto_name.TabIndex = 1
        '
        'Lbl_shipto_address
        '
        Me.Lbl_shipto_address.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_shipto_address.AutoSize = True
        Me.Lbl_shipto_address.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_shipto_address.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_shipto_address.Location = New System.Drawing.Point(3, 116)
        Me.Lbl_shipto_address.Name = "Lbl_shipto_address"
        Me.Lbl_shipto_address.Size = New System.Drawing.Size(89, 20)
        Me.Lbl_shipto_address.TabIndex = 32
        Me.Lbl_shipto_address.Text = "Full Address"
        Me.Lbl_shipto_address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_shipto_address
        '
        Me.Txt_shipto_address.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_shipto_address.Location = New System.Drawing.Point(162, 99)
        Me.Txt_shipto_address.MaxLength = 250
        Me.Txt_shipto_address.Multiline = True
        Me.Txt_shipto_address.Name = "Txt_shipto_address"
        Me.Txt_shipto_address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_shipto_address.Size = New System.Drawing.Size(282, 54)
        Me.Txt_shipto_address.TabIndex = 2
        '
        'Lbl_shipto_cellno
        '
        Me.Lbl_shipto_cellno.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_shipto_cellno.AutoSize = True
        Me.Lbl_shipto_cellno.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_shipto_cellno.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_shipto_cellno.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_shipto_cellno.Name = "Lbl_shipto_cellno"
        Me.Lbl_shipto_cellno.Size = New System.Drawing.Size(47, 20)
        Me.Lbl_shipto_cellno.TabIndex = 13007
        Me.Lbl_shipto_cellno.Text = "Cell #"
        Me.Lbl_shipto_cellno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_shipto_cellno
        '
        Me.Txt_shipto_cellno.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_shipto_cellno.Location = New System.Drawing.Point(162, 159)
        Me.Txt_shipto_cellno.MaxLength = 250
        Me.Txt_shipto_cellno.Name = "Txt_shipto_cellno"
        Me.Txt_shipto_cellno.Size = New System.Drawing.Size(202, 27)
        Me.Txt_shipto_cellno.TabIndex = 3
        '
        'Lbl_shipto_phone
        '
        Me.Lbl_shipto_phone.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_shipto_phone.AutoSize = True
        Me.Lbl_shipto_phone.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_shipto_phone.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_shipto_phone.Location = New System.Drawing.Point(3, 194)
        Me.Lbl_shipto_phone.Name = "Lbl_shipto_phone"
        Me.Lbl_shipto_phone.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_shipto_phone.TabIndex = 13009
        Me.Lbl_shipto_phone.Text = "Phone #"
        Me.Lbl_shipto_phone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_shipto_phone
        '
        Me.Txt_shipto_phone.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_shipto_phone.Location = New System.Drawing.Point(162, 191)
        Me.Txt_shipto_phone.MaxLength = 250
        Me.Txt_shipto_phone.Name = "Txt_shipto_phone"
        Me.Txt_shipto_phone.Size = New System.Drawing.Size(202, 27)
        Me.Txt_shipto_phone.TabIndex = 4
        '
        'Lbl_shipto_fax
        '
        Me.Lbl_shipto_fax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_shipto_fax.AutoSize = True
        Me.Lbl_shipto_fax.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_shipto_fax.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_shipto_fax.Location = New System.Drawing.Point(3, 226)
        Me.Lbl_shipto_fax.Name = "Lbl_shipto_fax"
        Me.Lbl_shipto_fax.Size = New System.Drawing.Size(43, 20)
        Me.Lbl_shipto_fax.TabIndex = 13008
        Me.Lbl_shipto_fax.Text = "Fax #"
        Me.Lbl_shipto_fax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_shipto_fax
        '
        Me.Txt_shipto_fax.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_shipto_fax.Location = New System.Drawing.Point(162, 223)
        Me.Txt_shipto_fax.MaxLength = 250
        Me.Txt_shipto_fax.Name = "Txt_shipto_fax"
        Me.Txt_shipto_fax.Size = New System.Drawing.Size(202, 27)
        Me.Txt_shipto_fax.TabIndex = 5
        '
        'Lbl_shipto_email
        '
        Me.Lbl_shipto_email.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_shipto_email.AutoSize = True
        Me.Lbl_shipto_email.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_shipto_email.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_shipto_email.Location = New System.Drawing.Point(3, 258)
        Me.Lbl_shipto_email.Name = "Lbl_shipto_email"
        Me.Lbl_shipto_email.Size = New System.Drawing.Size(46, 20)
        Me.Lbl_shipto_email.TabIndex = 13010
        Me.Lbl_shipto_email.Text = "Email"
        Me.Lbl_shipto_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_shipto_email
        '
        Me.Txt_shipto_email.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_shipto_email.Location = New System.Drawing.Point(162, 255)
        Me.Txt_shipto_email.Name = "Txt_shipto_email"
        Me.Txt_shipto_email.Size = New System.Drawing.Size(202, 27)
        Me.Txt_shipto_email.TabIndex = 6
        '
        'Tlp_OtherDetail
        '
        Me.Tlp_OtherDetail.AutoSize = True
        Me.Tlp_OtherDetail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OtherDetail.BackColor = System.Drawing.Color.White
        Me.Tlp_OtherDetail.ColumnCount = 2
        Me.Tlp_OtherDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.Tlp_OtherDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 316.0!))
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_Company, 1, 0)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_Filer, 1, 8)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_Belt, 1, 7)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_NatureOfBusiness, 1, 9)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_Route, 1, 6)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_TerritorySub, 1, 5)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_Territory, 1, 4)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_Area, 1, 3)
        Me.Tlp_OtherDetail.Controls.Add(Me.Txt_ReDistAllowance, 1, 12)
        Me.Tlp_OtherDetail.Controls.Add(Me.Txt_CreditDays, 1, 11)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_UnloadingAllowance, 1, 14)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_LeakageAllowance, 1, 13)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_UnloadingAllowance, 0, 14)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_LeakageAllowance, 0, 13)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_ReDistAllowance, 0, 12)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_CreditDays, 0, 11)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_ZoneH, 1, 2)
        Me.Tlp_OtherDetail.Controls.Add(Me.Cmb_Type, 1, 1)
        Me.Tlp_OtherDetail.Controls.Add(Me.Txt_CreditLimit, 1, 10)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_CreditLimit, 0, 10)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_Company, 0, 0)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_Type, 0, 1)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_ZoneH, 0, 2)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_Area, 0, 3)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_TerritorySub, 0, 5)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_Territory, 0, 4)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_Route, 0, 6)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_Belt, 0, 7)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_Filer, 0, 8)
        Me.Tlp_OtherDetail.Controls.Add(Me.Lbl_NatureOfBusiness, 0, 9)
        Me.Tlp_OtherDetail.Location = New System.Drawing.Point(458, 293)
        Me.Tlp_OtherDetail.Name = "Tlp_OtherDetail"
        Me.Tlp_OtherDetail.RowCount = 15
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_OtherDetail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_OtherDetail.Size = New System.Drawing.Size(475, 494)
        Me.Tlp_OtherDetail.TabIndex = 2
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(162, 3)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_Company.TabIndex = 0
        '
        'Cmb_Filer
        '
        Me.Cmb_Filer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filer.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Filer.FormattingEnabled = True
        Me.Cmb_Filer.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Filer.Location = New System.Drawing.Point(162, 259)
        Me.Cmb_Filer.Name = "Cmb_Filer"
        Me.Cmb_Filer.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_Filer.TabIndex = 8
        '
        'Cmb_Belt
        '
        Me.Cmb_Belt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Belt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Belt.FormattingEnabled = True
        Me.Cmb_Belt.Location = New System.Drawing.Point(162, 227)
        Me.Cmb_Belt.Name = "Cmb_Belt"
        Me.Cmb_Belt.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_Belt.TabIndex = 7
        '
        'Cmb_NatureOfBusiness
        '
        Me.Cmb_NatureOfBusiness.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_NatureOfBusiness.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_NatureOfBusiness.FormattingEnabled = True
        Me.Cmb_NatureOfBusiness.Items.AddRange(New Object() {"Consumer", "Distributor", "Retailer"})
        Me.Cmb_NatureOfBusiness.Location = New System.Drawing.Point(162, 291)
        Me.Cmb_NatureOfBusiness.Name = "Cmb_NatureOfBusiness"
        Me.Cmb_NatureOfBusiness.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_NatureOfBusiness.TabIndex = 9
        '
        'Cmb_Route
        '
        Me.Cmb_Route.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Route.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Route.FormattingEnabled = True
        Me.Cmb_Route.Location = New System.Drawing.Point(162, 195)
        Me.Cmb_Route.Name = "Cmb_Route"
        Me.Cmb_Route.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_Route.TabIndex = 6
        '
        'Cmb_TerritorySub
        '
        Me.Cmb_TerritorySub.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TerritorySub.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TerritorySub.FormattingEnabled = True
        Me.Cmb_TerritorySub.Location = New System.Drawing.Point(162, 163)
        Me.Cmb_TerritorySub.Name = "Cmb_TerritorySub"
        Me.Cmb_TerritorySub.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_TerritorySub.TabIndex = 5
        '
        'Cmb_Territory
        '
        Me.Cmb_Territory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Territory.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Territory.FormattingEnabled = True
        Me.Cmb_Territory.Location = New System.Drawing.Point(162, 131)
        Me.Cmb_Territory.Name = "Cmb_Territory"
        Me.Cmb_Territory.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_Territory.TabIndex = 4
        '
        'Cmb_Area
        '
        Me.Cmb_Area.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Area.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Area.FormattingEnabled = True
        Me.Cmb_Area.Location = New System.Drawing.Point(162, 99)
        Me.Cmb_Area.Name = "Cmb_Area"
        Me.Cmb_Area.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_Area.TabIndex = 3
        '
        'Txt_ReDistAllowance
        '
        Me.Txt_ReDistAllowance.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ReDistAllowance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ReDistAllowance.Location = New System.Drawing.Point(162, 392)
        Me.Txt_ReDistAllowance.Name = "Txt_ReDistAllowance"
        Me.Txt_ReDistAllowance.Size = New System.Drawing.Size(80, 27)
        Me.Txt_ReDistAllowance.TabIndex = 12
        '
        'Txt_CreditDays
        '
        Me.Txt_CreditDays.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CreditDays.Location = New System.Drawing.Point(162, 356)
        Me.Txt_CreditDays.Name = "Txt_CreditDays"
        Me.Txt_CreditDays.Size = New System.Drawing.Size(80, 27)
        Me.Txt_CreditDays.TabIndex = 11
        '
        'Cmb_UnloadingAllowance
        '
        Me.Cmb_UnloadingAllowance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnloadingAllowance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_UnloadingAllowance.FormattingEnabled = True
        Me.Cmb_UnloadingAllowance.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_UnloadingAllowance.Location = New System.Drawing.Point(162, 463)
        Me.Cmb_UnloadingAllowance.Name = "Cmb_UnloadingAllowance"
        Me.Cmb_UnloadingAllowance.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_UnloadingAllowance.TabIndex = 14
        '
        'Cmb_LeakageAllowance
        '
        Me.Cmb_LeakageAllowance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LeakageAllowance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LeakageAllowance.FormattingEnabled = True
        Me.Cmb_LeakageAllowance.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_LeakageAllowance.Location = New System.Drawing.Point(162, 429)
        Me.Cmb_LeakageAllowance.Name = "Cmb_LeakageAllowance"
        Me.Cmb_LeakageAllowance.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_LeakageAllowance.TabIndex = 13
        '
        'Lbl_UnloadingAllowance
        '
        Me.Lbl_UnloadingAllowance.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_UnloadingAllowance.AutoSize = True
        Me.Lbl_UnloadingAllowance.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_UnloadingAllowance.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_UnloadingAllowance.Location = New System.Drawing.Point(3, 467)
        Me.Lbl_UnloadingAllowance.Name = "Lbl_UnloadingAllowance"
        Me.Lbl_UnloadingAllowance.Size = New System.Drawing.Size(151, 20)
        Me.Lbl_UnloadingAllowance.TabIndex = 13018
        Me.Lbl_UnloadingAllowance.Text = "Unloading Allowance"
        Me.Lbl_UnloadingAllowance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LeakageAllowance
        '
        Me.Lbl_LeakageAllowance.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LeakageAllowance.AutoSize = True
        Me.Lbl_LeakageAllowance.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_LeakageAllowance.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_LeakageAllowance.Location = New System.Drawing.Point(3, 433)
        Me.Lbl_LeakageAllowance.Name = "Lbl_LeakageAllowance"
        Me.Lbl_LeakageAllowance.Size = New System.Drawing.Size(137, 20)
        Me.Lbl_LeakageAllowance.TabIndex = 13017
        Me.Lbl_LeakageAllowance.Text = "Leakage Allowance"
        Me.Lbl_LeakageAllowance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ReDistAllowance
        '
        Me.Lbl_ReDistAllowance.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ReDistAllowance.AutoSize = True
        Me.Lbl_ReDistAllowance.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ReDistAllowance.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ReDistAllowance.Location = New System.Drawing.Point(3, 386)
        Me.Lbl_ReDistAllowance.Name = "Lbl_ReDistAllowance"
        Me.Lbl_ReDistAllowance.Size = New System.Drawing.Size(112, 40)
        Me.Lbl_ReDistAllowance.TabIndex = 13016
        Me.Lbl_ReDistAllowance.Text = "Re-distribution Allowance"
        Me.Lbl_ReDistAllowance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_CreditDays
        '
        Me.Lbl_CreditDays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CreditDays.AutoSize = True
        Me.Lbl_CreditDays.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_CreditDays.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_CreditDays.Location = New System.Drawing.Point(3, 359)
        Me.Lbl_CreditDays.Name = "Lbl_CreditDays"
        Me.Lbl_CreditDays.Size = New System.Drawing.Size(85, 20)
        Me.Lbl_CreditDays.TabIndex = 13015
        Me.Lbl_CreditDays.Text = "Credit Days"
        Me.Lbl_CreditDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_ZoneH
        '
        Me.Cmb_ZoneH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ZoneH.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ZoneH.FormattingEnabled = True
        Me.Cmb_ZoneH.Location = New System.Drawing.Point(162, 67)
        Me.Cmb_ZoneH.Name = "Cmb_ZoneH"
        Me.Cmb_ZoneH.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_ZoneH.TabIndex = 2
        '
        'Cmb_Type
        '
        Me.Cmb_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Type.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Type.FormattingEnabled = True
        Me.Cmb_Type.Location = New System.Drawing.Point(162, 35)
        Me.Cmb_Type.Name = "Cmb_Type"
        Me.Cmb_Type.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_Type.TabIndex = 1
        '
        'Txt_CreditLimit
        '
        Me.Txt_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CreditLimit.Location = New System.Drawing.Point(162, 323)
        Me.Txt_CreditLimit.MaxLength = 30
        Me.Txt_CreditLimit.Name = "Txt_CreditLimit"
        Me.Txt_CreditLimit.Size = New System.Drawing.Size(202, 27)
        Me.Txt_CreditLimit.TabIndex = 10
        Me.Txt_CreditLimit.Text = "0"
        Me.Txt_CreditLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_CreditLimit
        '
        Me.Lbl_CreditLimit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CreditLimit.AutoSize = True
        Me.Lbl_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_CreditLimit.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_CreditLimit.Location = New System.Drawing.Point(3, 326)
        Me.Lbl_CreditLimit.Name = "Lbl_CreditLimit"
        Me.Lbl_CreditLimit.Size = New System.Drawing.Size(86, 20)
        Me.Lbl_CreditLimit.TabIndex = 159
        Me.Lbl_CreditLimit.Text = "Credit Limit"
        Me.Lbl_CreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Company
        '
        Me.Lbl_Company.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Company.AutoSize = True
        Me.Lbl_Company.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Company.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Company.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Company.Name = "Lbl_Company"
        Me.Lbl_Company.Size = New System.Drawing.Size(72, 20)
        Me.Lbl_Company.TabIndex = 13010
        Me.Lbl_Company.Text = "Company"
        Me.Lbl_Company.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Type
        '
        Me.Lbl_Type.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Type.AutoSize = True
        Me.Lbl_Type.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Type.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Type.Location = New System.Drawing.Point(3, 38)
        Me.Lbl_Type.Name = "Lbl_Type"
        Me.Lbl_Type.Size = New System.Drawing.Size(40, 20)
        Me.Lbl_Type.TabIndex = 13011
        Me.Lbl_Type.Text = "Type"
        Me.Lbl_Type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ZoneH
        '
        Me.Lbl_ZoneH.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ZoneH.AutoSize = True
        Me.Lbl_ZoneH.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ZoneH.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ZoneH.Location = New System.Drawing.Point(3, 70)
        Me.Lbl_ZoneH.Name = "Lbl_ZoneH"
        Me.Lbl_ZoneH.Size = New System.Drawing.Size(43, 20)
        Me.Lbl_ZoneH.TabIndex = 5001
        Me.Lbl_ZoneH.Text = "Zone"
        Me.Lbl_ZoneH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Area
        '
        Me.Lbl_Area.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Area.AutoSize = True
        Me.Lbl_Area.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Area.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Area.Location = New System.Drawing.Point(3, 102)
        Me.Lbl_Area.Name = "Lbl_Area"
        Me.Lbl_Area.Size = New System.Drawing.Size(40, 20)
        Me.Lbl_Area.TabIndex = 5000
        Me.Lbl_Area.Text = "Area"
        Me.Lbl_Area.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TerritorySub
        '
        Me.Lbl_TerritorySub.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TerritorySub.AutoSize = True
        Me.Lbl_TerritorySub.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_TerritorySub.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TerritorySub.Location = New System.Drawing.Point(3, 166)
        Me.Lbl_TerritorySub.Name = "Lbl_TerritorySub"
        Me.Lbl_TerritorySub.Size = New System.Drawing.Size(95, 20)
        Me.Lbl_TerritorySub.TabIndex = 13007
        Me.Lbl_TerritorySub.Text = "Sub-Territory"
        Me.Lbl_TerritorySub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Territory
        '
        Me.Lbl_Territory.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Territory.AutoSize = True
        Me.Lbl_Territory.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Territory.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Territory.Location = New System.Drawing.Point(3, 134)
        Me.Lbl_Territory.Name = "Lbl_Territory"
        Me.Lbl_Territory.Size = New System.Drawing.Size(64, 20)
        Me.Lbl_Territory.TabIndex = 13009
        Me.Lbl_Territory.Text = "Territory"
        Me.Lbl_Territory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Route
        '
        Me.Lbl_Route.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Route.AutoSize = True
        Me.Lbl_Route.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Route.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Route.Location = New System.Drawing.Point(3, 198)
        Me.Lbl_Route.Name = "Lbl_Route"
        Me.Lbl_Route.Size = New System.Drawing.Size(48, 20)
        Me.Lbl_Route.TabIndex = 13011
        Me.Lbl_Route.Text = "Route"
        Me.Lbl_Route.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Belt
        '
        Me.Lbl_Belt.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Belt.AutoSize = True
        Me.Lbl_Belt.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Belt.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Belt.Location = New System.Drawing.Point(3, 230)
        Me.Lbl_Belt.Name = "Lbl_Belt"
        Me.Lbl_Belt.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_Belt.TabIndex = 5005
        Me.Lbl_Belt.Text = "Belt"
        Me.Lbl_Belt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Filer
        '
        Me.Lbl_Filer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Filer.AutoSize = True
        Me.Lbl_Filer.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Filer.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Filer.Location = New System.Drawing.Point(3, 262)
        Me.Lbl_Filer.Name = "Lbl_Filer"
        Me.Lbl_Filer.Size = New System.Drawing.Size(37, 20)
        Me.Lbl_Filer.TabIndex = 13012
        Me.Lbl_Filer.Text = "Filer"
        Me.Lbl_Filer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NatureOfBusiness
        '
        Me.Lbl_NatureOfBusiness.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_NatureOfBusiness.AutoSize = True
        Me.Lbl_NatureOfBusiness.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NatureOfBusiness.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_NatureOfBusiness.Location = New System.Drawing.Point(3, 294)
        Me.Lbl_NatureOfBusiness.Name = "Lbl_NatureOfBusiness"
        Me.Lbl_NatureOfBusiness.Size = New System.Drawing.Size(131, 20)
        Me.Lbl_NatureOfBusiness.TabIndex = 13011
        Me.Lbl_NatureOfBusiness.Text = "Nature of Business"
        Me.Lbl_NatureOfBusiness.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_2
        '
        Me.Tlp_2.AutoSize = True
        Me.Tlp_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_2.BackColor = System.Drawing.Color.White
        Me.Tlp_2.ColumnCount = 2
    End Sub
End Class
