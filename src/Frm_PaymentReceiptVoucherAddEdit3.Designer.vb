Partial Class Frm_PaymentReceiptVoucherAddEdit3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Txt_VoucherId2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_Narration = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lbl_JVId = New System.Windows.Forms.Label()
        Me.Lbl_Coa = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_SaveNew = New System.Windows.Forms.Button()
        Me.Txt_ChqDetail = New System.Windows.Forms.TextBox()
        Me.Lbl_ChqDetail = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Coa = New slcMultiCombo.slcMultiCombo()
        Me.Txt_ParentVoucherId2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lbl_BooksSLC = New System.Windows.Forms.Label()
        Me.Txt_VoucherId21 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ChqName = New System.Windows.Forms.ComboBox()
        Me.Txt_ChqTID = New System.Windows.Forms.TextBox()
        Me.Cmb_ChqBank = New System.Windows.Forms.ComboBox()
        Me.Lbl_ChqBank = New System.Windows.Forms.Label()
        Me.Lbl_ChqName = New System.Windows.Forms.Label()
        Me.Lbl_ChqTID = New System.Windows.Forms.Label()
        Me.Lbl_CoaMemo = New System.Windows.Forms.Label()
        Me.Txt_CoaMemo = New System.Windows.Forms.TextBox()
        Me.Txt_BooksMemo = New System.Windows.Forms.TextBox()
        Me.Lbl_BooksMemo = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_SearchRef = New System.Windows.Forms.TextBox()
        Me.Lbl_SearchRef = New System.Windows.Forms.Label()
        Me.Txt_AmountAfterTaxAddition = New System.Windows.Forms.Label()
        Me.Txt_TaxValueAdd = New System.Windows.Forms.TextBox()
        Me.Txt_TaxPercentAdd = New System.Windows.Forms.TextBox()
        Me.Lbl_TaxAdd = New System.Windows.Forms.Label()
        Me.Lbl_AgainstTransAcc = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Tender = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Tender = New System.Windows.Forms.Label()
        Me.Cmb_Books = New System.Windows.Forms.ComboBox()
        Me.Lbl_Books = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Books = New slcMultiCombo.slcMultiCombo()
        Me.Txt_AmountAfterTaxDeduction = New System.Windows.Forms.Label()
        Me.Lbl_AmountAfterTaxDeduction = New System.Windows.Forms.Label()
        Me.Lbl_DepositSlip = New System.Windows.Forms.Label()
        Me.Txt_DepositSlip = New System.Windows.Forms.TextBox()
        Me.Dt_Cheque = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_ChqDated = New System.Windows.Forms.Label()
        Me.Cmb_LetterHead = New System.Windows.Forms.ComboBox()
        Me.Lbl_LetterHead = New System.Windows.Forms.Label()
        Me.Txt_Balance = New System.Windows.Forms.Label()
        Me.Lbl_Balance = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Rep = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Rep = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Name = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_SearchName = New System.Windows.Forms.Label()
        Me.Txt_SearchId = New System.Windows.Forms.TextBox()
        Me.Lbl_SearchId = New System.Windows.Forms.Label()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Lbl_Currency = New System.Windows.Forms.Label()
        Me.Lbl_Tax = New System.Windows.Forms.Label()
        Me.Txt_TaxPercent = New System.Windows.Forms.TextBox()
        Me.Txt_TaxValue = New System.Windows.Forms.TextBox()
        Me.Lbl_Tag = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Tag = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_AgainstTransAcc = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_AmountAfterTaxAddition = New System.Windows.Forms.Label()
        Me.Txt_Narration_Urdu = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_CurrentBalance = New System.Windows.Forms.Label()
        Me.Txt_CurrentBalance = New System.Windows.Forms.Label()
        Me.Tmr_BlinkObject = New System.Windows.Forms.Timer(Me.components)
        Me.Bw_PartyBalance = New System.ComponentModel.BackgroundWorker()
        Me.Lbl_BalanceBook = New System.Windows.Forms.Label()
        Me.Txt_BalanceBook = New System.Windows.Forms.Label()
        Me.Tlp_1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_VoucherId2
        '
        Me.Txt_VoucherId2.Location = New System.Drawing.Point(638, 14)
        Me.Txt_VoucherId2.Name = "Txt_VoucherId2"
        Me.Txt_VoucherId2.Size = New System.Drawing.Size(34, 20)
        Me.Txt_VoucherId2.TabIndex = 73
        Me.Txt_VoucherId2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 857)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 15)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Amount"
        '
        'Txt_Narration
        '
        Me.Txt_Narration.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Narration.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Narration.Location = New System.Drawing.Point(163, 710)
        Me.Txt_Narration.Multiline = True
        Me.Txt_Narration.Name = "Txt_Narration"
        Me.Txt_Narration.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Narration.Size = New System.Drawing.Size(361, 54)
        Me.Txt_Narration.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(567, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Voucher Id2"
        Me.Label6.Visible = False
        '
        'Txt_Seq
        '
        Me.Txt_Seq.Location = New System.Drawing.Point(516, 15)
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Size = New System.Drawing.Size(42, 20)
        Me.Txt_Seq.TabIndex = 64
        Me.Txt_Seq.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(461, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Seq"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 707)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 15)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Narration"
        '
        'Lbl_JVId
        '
        Me.Lbl_JVId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_JVId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_JVId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_JVId.Location = New System.Drawing.Point(679, 37)
        Me.Lbl_JVId.Name = "Lbl_JVId"
        Me.Lbl_JVId.Size = New System.Drawing.Size(47, 15)
        Me.Lbl_JVId.TabIndex = 67
        Me.Lbl_JVId.Visible = False
        '
        'Lbl_Coa
        '
        Me.Lbl_Coa.AutoSize = True
        Me.Lbl_Coa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Coa.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Coa.Location = New System.Drawing.Point(3, 354)
        Me.Lbl_Coa.Name = "Lbl_Coa"
        Me.Lbl_Coa.Size = New System.Drawing.Size(89, 15)
        Me.Lbl_Coa.TabIndex = 66
        Me.Lbl_Coa.Text = "Pay To Account"
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Amount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Amount.Location = New System.Drawing.Point(163, 860)
        Me.Txt_Amount.MaxLength = 45
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.Size = New System.Drawing.Size(169, 23)
        Me.Txt_Amount.TabIndex = 22
        Me.Txt_Amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cmd_Save
        '
        Me.Cmd_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Save.BackColor = System.Drawing.Color.DimGray
        Me.Cmd_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Save.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Save.ForeColor = System.Drawing.Color.White
        Me.Cmd_Save.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(125, 30)
        Me.Cmd_Save.TabIndex = 1
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Save.UseVisualStyleBackColor = False
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Orange
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(265, 3)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(96, 30)
        Me.Cmd_Cancel.TabIndex = 3
        Me.Cmd_Cancel.Text = "Cance&l"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_SaveNew
        '
        Me.Cmd_SaveNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_SaveNew.BackColor = System.Drawing.Color.DimGray
        Me.Cmd_SaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SaveNew.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SaveNew.ForeColor = System.Drawing.Color.White
        Me.Cmd_SaveNew.Location = New System.Drawing.Point(134, 3)
        Me.Cmd_SaveNew.Name = "Cmd_SaveNew"
        Me.Cmd_SaveNew.Size = New System.Drawing.Size(125, 30)
        Me.Cmd_SaveNew.TabIndex = 2
        Me.Cmd_SaveNew.Text = "Save && &New"
        Me.Cmd_SaveNew.UseVisualStyleBackColor = False
        '
        'Txt_ChqDetail
        '
        Me.Txt_ChqDetail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChqDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ChqDetail.Location = New System.Drawing.Point(163, 567)
        Me.Txt_ChqDetail.MaxLength = 45
        Me.Txt_ChqDetail.Name = "Txt_ChqDetail"
        Me.Txt_ChqDetail.Size = New System.Drawing.Size(126, 23)
        Me.Txt_ChqDetail.TabIndex = 14
        '
        'Lbl_ChqDetail
        '
        Me.Lbl_ChqDetail.AutoSize = True
        Me.Lbl_ChqDetail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChqDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ChqDetail.Location = New System.Drawing.Point(3, 564)
        Me.Lbl_ChqDetail.Name = "Lbl_ChqDetail"
        Me.Lbl_ChqDetail.Size = New System.Drawing.Size(54, 15)
        Me.Lbl_ChqDetail.TabIndex = 81
        Me.Lbl_ChqDetail.Text = "Chq. No."
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(163, 357)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Coa.TabIndex = 9
        '
        'Txt_ParentVoucherId2
        '
        Me.Txt_ParentVoucherId2.Location = New System.Drawing.Point(516, 35)
        Me.Txt_ParentVoucherId2.Name = "Txt_ParentVoucherId2"
        Me.Txt_ParentVoucherId2.Size = New System.Drawing.Size(42, 20)
        Me.Txt_ParentVoucherId2.TabIndex = 79
        Me.Txt_ParentVoucherId2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(460, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = "Parent Id2"
        Me.Label7.Visible = False
        '
        'Lbl_BooksSLC
        '
        Me.Lbl_BooksSLC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BooksSLC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BooksSLC.Location = New System.Drawing.Point(3, 30)
        Me.Lbl_BooksSLC.Name = "Lbl_BooksSLC"
        Me.Lbl_BooksSLC.Size = New System.Drawing.Size(101, 23)
        Me.Lbl_BooksSLC.TabIndex = 77
        Me.Lbl_BooksSLC.Text = "Pay from Book"
        '
        'Txt_VoucherId21
        '
        Me.Txt_VoucherId21.Location = New System.Drawing.Point(563, 35)
        Me.Txt_VoucherId21.Name = "Txt_VoucherId21"
        Me.Txt_VoucherId21.Size = New System.Drawing.Size(39, 20)
        Me.Txt_VoucherId21.TabIndex = 75
        Me.Txt_VoucherId21.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(612, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Voucher #"
        Me.Label1.Visible = False
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.ColumnCount = 3
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.Controls.Add(Me.Txt_BalanceBook, 2, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_BalanceBook, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Cmb_ChqName, 2, 20)
        Me.Tlp_1.Controls.Add(Me.Txt_ChqTID, 2, 21)
        Me.Tlp_1.Controls.Add(Me.Cmb_ChqBank, 2, 19)
        Me.Tlp_1.Controls.Add(Me.Lbl_ChqBank, 0, 19)
        Me.Tlp_1.Controls.Add(Me.Lbl_ChqName, 0, 20)
        Me.Tlp_1.Controls.Add(Me.Lbl_ChqTID, 0, 21)
        Me.Tlp_1.Controls.Add(Me.Lbl_CoaMemo, 0, 15)
        Me.Tlp_1.Controls.Add(Me.Txt_CoaMemo, 2, 15)
        Me.Tlp_1.Controls.Add(Me.Txt_BooksMemo, 2, 4)
        Me.Tlp_1.Controls.Add(Me.Lbl_BooksMemo, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Txt_Ref, 2, 6)
        Me.Tlp_1.Controls.Add(Me.Label9, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Txt_SearchRef, 2, 7)
        Me.Tlp_1.Controls.Add(Me.Lbl_SearchRef, 0, 7)
        Me.Tlp_1.Controls.Add(Me.Txt_AmountAfterTaxAddition, 2, 29)
        Me.Tlp_1.Controls.Add(Me.Txt_TaxValueAdd, 2, 28)
        Me.Tlp_1.Controls.Add(Me.Txt_TaxPercentAdd, 1, 28)
        Me.Tlp_1.Controls.Add(Me.Lbl_TaxAdd, 0, 28)
        Me.Tlp_1.Controls.Add(Me.Lbl_AgainstTransAcc, 0, 0)
        Me.Tlp_1.Controls.Add(Me.TableLayoutPanel1, 2, 31)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Tender, 2, 14)
        Me.Tlp_1.Controls.Add(Me.Lbl_Tender, 0, 14)
        Me.Tlp_1.Controls.Add(Me.Cmb_Books, 2, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_Books, 0, 2)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Books, 2, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_AmountAfterTaxDeduction, 2, 27)
        Me.Tlp_1.Controls.Add(Me.Lbl_AmountAfterTaxDeduction, 0, 27)
        Me.Tlp_1.Controls.Add(Me.Lbl_DepositSlip, 0, 16)
        Me.Tlp_1.Controls.Add(Me.Txt_DepositSlip, 2, 16)
        Me.Tlp_1.Controls.Add(Me.Dt_Cheque, 2, 18)
        Me.Tlp_1.Controls.Add(Me.Lbl_ChqDated, 0, 18)
        Me.Tlp_1.Controls.Add(Me.Cmb_LetterHead, 2, 5)
        Me.Tlp_1.Controls.Add(Me.Lbl_LetterHead, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_Balance, 2, 12)
        Me.Tlp_1.Controls.Add(Me.Lbl_Balance, 0, 12)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Rep, 2, 10)
        Me.Tlp_1.Controls.Add(Me.Lbl_Rep, 0, 10)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Name, 2, 9)
        Me.Tlp_1.Controls.Add(Me.Lbl_SearchName, 0, 9)
        Me.Tlp_1.Controls.Add(Me.Txt_SearchId, 2, 8)
        Me.Tlp_1.Controls.Add(Me.Lbl_SearchId, 0, 8)
        Me.Tlp_1.Controls.Add(Me.Cmb_Currency, 2, 24)
        Me.Tlp_1.Controls.Add(Me.Lbl_Currency, 0, 24)
        Me.Tlp_1.Controls.Add(Me.Lbl_BooksSLC, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Coa, 0, 11)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Coa, 2, 11)
        Me.Tlp_1.Controls.Add(Me.Label4, 0, 22)
        Me.Tlp_1.Controls.Add(Me.Lbl_ChqDetail, 0, 17)
        Me.Tlp_1.Controls.Add(Me.Txt_ChqDetail, 2, 17)
        Me.Tlp_1.Controls.Add(Me.Label8, 0, 25)
        Me.Tlp_1.Controls.Add(Me.Txt_Amount, 2, 25)
        Me.Tlp_1.Controls.Add(Me.Lbl_Tax, 0, 26)
        Me.Tlp_1.Controls.Add(Me.Txt_TaxPercent, 1, 26)
        Me.Tlp_1.Controls.Add(Me.Txt_TaxValue, 2, 26)
        Me.Tlp_1.Controls.Add(Me.Lbl_Tag, 0, 13)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Tag, 2, 13)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_AgainstTransAcc, 2, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_AmountAfterTaxAddition, 0, 29)
        Me.Tlp_1.Controls.Add(Me.Txt_Narration_Urdu, 2, 23)
        Me.Tlp_1.Controls.Add(Me.Txt_Narration, 2, 22)
        Me.Tlp_1.Controls.Add(Me.Label3, 0, 23)
        Me.Tlp_1.Controls.Add(Me.Lbl_CurrentBalance, 0, 30)
        Me.Tlp_1.Controls.Add(Me.Txt_CurrentBalance, 2, 30)
        Me.Tlp_1.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 32
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.Size = New System.Drawing.Size(530, 1073)
        Me.Tlp_1.TabIndex = 0
        '
        'Cmb_ChqName
        '
        Me.Cmb_ChqName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChqName.FormattingEnabled = True
        Me.Cmb_ChqName.Location = New System.Drawing.Point(163, 654)
        Me.Cmb_ChqName.Name = "Cmb_ChqName"
        Me.Cmb_ChqName.Size = New System.Drawing.Size(361, 21)
        Me.Cmb_ChqName.TabIndex = 17
        '
        'Txt_ChqTID
        '
        Me.Txt_ChqTID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChqTID.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ChqTID.Location = New System.Drawing.Point(163, 681)
        Me.Txt_ChqTID.MaxLength = 45
        Me.Txt_ChqTID.Name = "Txt_ChqTID"
        Me.Txt_ChqTID.Size = New System.Drawing.Size(168, 23)
        Me.Txt_ChqTID.TabIndex = 18
        '
        'Cmb_ChqBank
        '
        Me.Cmb_ChqBank.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChqBank.FormattingEnabled = True
        Me.Cmb_ChqBank.Location = New System.Drawing.Point(163, 627)
        Me.Cmb_ChqBank.Name = "Cmb_ChqBank"
        Me.Cmb_ChqBank.Size = New System.Drawing.Size(361, 21)
        Me.Cmb_ChqBank.TabIndex = 16
        '
        'Lbl_ChqBank
        '
        Me.Lbl_ChqBank.AutoSize = True
        Me.Lbl_ChqBank.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChqBank.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ChqBank.Location = New System.Drawing.Point(3, 624)
        Me.Lbl_ChqBank.Name = "Lbl_ChqBank"
        Me.Lbl_ChqBank.Size = New System.Drawing.Size(61, 15)
        Me.Lbl_ChqBank.TabIndex = 83
        Me.Lbl_ChqBank.Text = "Chq. Bank"
        '
        'Lbl_ChqName
        '
        Me.Lbl_ChqName.AutoSize = True
        Me.Lbl_ChqName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChqName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ChqName.Location = New System.Drawing.Point(3, 651)
        Me.Lbl_ChqName.Name = "Lbl_ChqName"
        Me.Lbl_ChqName.Size = New System.Drawing.Size(67, 15)
        Me.Lbl_ChqName.TabIndex = 84
        Me.Lbl_ChqName.Text = "Chq. Name"
        '
        'Lbl_ChqTID
        '
        Me.Lbl_ChqTID.AutoSize = True
        Me.Lbl_ChqTID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChqTID.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ChqTID.Location = New System.Drawing.Point(3, 678)
        Me.Lbl_ChqTID.Name = "Lbl_ChqTID"
        Me.Lbl_ChqTID.Size = New System.Drawing.Size(52, 15)
        Me.Lbl_ChqTID.TabIndex = 85
        Me.Lbl_ChqTID.Text = "Chq. TID"
        '
        'Lbl_CoaMemo
        '
        Me.Lbl_CoaMemo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CoaMemo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CoaMemo.Location = New System.Drawing.Point(3, 474)
        Me.Lbl_CoaMemo.Name = "Lbl_CoaMemo"
        Me.Lbl_CoaMemo.Size = New System.Drawing.Size(101, 23)
        Me.Lbl_CoaMemo.TabIndex = 83
        Me.Lbl_CoaMemo.Text = "Memo"
        '
        'Txt_CoaMemo
        '
        Me.Txt_CoaMemo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CoaMemo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CoaMemo.Location = New System.Drawing.Point(163, 477)
        Me.Txt_CoaMemo.Multiline = True
        Me.Txt_CoaMemo.Name = "Txt_CoaMemo"
        Me.Txt_CoaMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_CoaMemo.Size = New System.Drawing.Size(361, 54)
        Me.Txt_CoaMemo.TabIndex = 12
        '
        'Txt_BooksMemo
        '
        Me.Txt_BooksMemo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BooksMemo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_BooksMemo.Location = New System.Drawing.Point(163, 117)
        Me.Txt_BooksMemo.Multiline = True
        Me.Txt_BooksMemo.Name = "Txt_BooksMemo"
        Me.Txt_BooksMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_BooksMemo.Size = New System.Drawing.Size(361, 54)
        Me.Txt_BooksMemo.TabIndex = 2
        '
        'Lbl_BooksMemo
        '
        Me.Lbl_BooksMemo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BooksMemo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BooksMemo.Location = New System.Drawing.Point(3, 114)
        Me.Lbl_BooksMemo.Name = "Lbl_BooksMemo"
        Me.Lbl_BooksMemo.Size = New System.Drawing.Size(101, 23)
        Me.Lbl_BooksMemo.TabIndex = 82
        Me.Lbl_BooksMemo.Text = "Memo"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Ref.Location = New System.Drawing.Point(163, 207)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(111, 23)
        Me.Txt_Ref.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 204)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 15)
        Me.Label9.TabIndex = 82
        Me.Label9.Text = "Search by L/Folio"
        '
        'Txt_SearchRef
        '
        Me.Txt_SearchRef.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SearchRef.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_SearchRef.Location = New System.Drawing.Point(163, 237)
        Me.Txt_SearchRef.Name = "Txt_SearchRef"
        Me.Txt_SearchRef.Size = New System.Drawing.Size(111, 23)
        Me.Txt_SearchRef.TabIndex = 5
        '
        'Lbl_SearchRef
        '
        Me.Lbl_SearchRef.AutoSize = True
        Me.Lbl_SearchRef.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchRef.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SearchRef.Location = New System.Drawing.Point(3, 234)
        Me.Lbl_SearchRef.Name = "Lbl_SearchRef"
        Me.Lbl_SearchRef.Size = New System.Drawing.Size(81, 15)
        Me.Lbl_SearchRef.TabIndex = 81
        Me.Lbl_SearchRef.Text = "Search by Ref."
        '
        'Txt_AmountAfterTaxAddition
        '
        Me.Txt_AmountAfterTaxAddition.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_AmountAfterTaxAddition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_AmountAfterTaxAddition.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAfterTaxAddition.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_AmountAfterTaxAddition.Location = New System.Drawing.Point(163, 977)
        Me.Txt_AmountAfterTaxAddition.Name = "Txt_AmountAfterTaxAddition"
        Me.Txt_AmountAfterTaxAddition.Size = New System.Drawing.Size(168, 30)
        Me.Txt_AmountAfterTaxAddition.TabIndex = 26
        Me.Txt_AmountAfterTaxAddition.Text = "0.00"
        Me.Txt_AmountAfterTaxAddition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_TaxValueAdd
        '
        Me.Txt_TaxValueAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TaxValueAdd.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TaxValueAdd.Location = New System.Drawing.Point(163, 950)
        Me.Txt_TaxValueAdd.MaxLength = 45
        Me.Txt_TaxValueAdd.Name = "Txt_TaxValueAdd"
        Me.Txt_TaxValueAdd.Size = New System.Drawing.Size(169, 23)
        Me.Txt_TaxValueAdd.TabIndex = 25
        Me.Txt_TaxValueAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_TaxPercentAdd
        '
        Me.Txt_TaxPercentAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TaxPercentAdd.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TaxPercentAdd.Location = New System.Drawing.Point(113, 950)
        Me.Txt_TaxPercentAdd.MaxLength = 45
        Me.Txt_TaxPercentAdd.Name = "Txt_TaxPercentAdd"
        Me.Txt_TaxPercentAdd.Size = New System.Drawing.Size(44, 23)
        Me.Txt_TaxPercentAdd.TabIndex = 18
        Me.Txt_TaxPercentAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_TaxAdd
        '
        Me.Lbl_TaxAdd.AutoSize = True
        Me.Lbl_TaxAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TaxAdd.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxAdd.Location = New System.Drawing.Point(3, 947)
        Me.Lbl_TaxAdd.Name = "Lbl_TaxAdd"
        Me.Lbl_TaxAdd.Size = New System.Drawing.Size(99, 30)
        Me.Lbl_TaxAdd.TabIndex = 82
        Me.Lbl_TaxAdd.Text = "Add: Tax (%age / Value)"
        '
        'Lbl_AgainstTransAcc
        '
        Me.Lbl_AgainstTransAcc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstTransAcc.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstTransAcc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AgainstTransAcc.Name = "Lbl_AgainstTransAcc"
        Me.Lbl_AgainstTransAcc.Size = New System.Drawing.Size(101, 23)
        Me.Lbl_AgainstTransAcc.TabIndex = 81
        Me.Lbl_AgainstTransAcc.Text = "Against Payment"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Save, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Cancel, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_SaveNew, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(163, 1034)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(364, 36)
        Me.TableLayoutPanel1.TabIndex = 27
        '
        'SlcMultiCombo_Tender
        '
        Me.SlcMultiCombo_Tender.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Tender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Tender.Location = New System.Drawing.Point(163, 447)
        Me.SlcMultiCombo_Tender.MyId = ""
        Me.SlcMultiCombo_Tender.MyText = ""
        Me.SlcMultiCombo_Tender.Name = "SlcMultiCombo_Tender"
        Me.SlcMultiCombo_Tender.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Tender.TabIndex = 11
        '
        'Lbl_Tender
        '
        Me.Lbl_Tender.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tender.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tender.Location = New System.Drawing.Point(3, 444)
        Me.Lbl_Tender.Name = "Lbl_Tender"
        Me.Lbl_Tender.Size = New System.Drawing.Size(101, 23)
        Me.Lbl_Tender.TabIndex = 82
        Me.Lbl_Tender.Text = "Tender"
        '
        'Cmb_Books
        '
        Me.Cmb_Books.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Books.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Books.FormattingEnabled = True
        Me.Cmb_Books.Location = New System.Drawing.Point(163, 63)
        Me.Cmb_Books.Name = "Cmb_Books"
        Me.Cmb_Books.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_Books.TabIndex = 1
        '
        'Lbl_Books
        '
        Me.Lbl_Books.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Books.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Books.Location = New System.Drawing.Point(3, 60)
        Me.Lbl_Books.Name = "Lbl_Books"
        Me.Lbl_Books.Size = New System.Drawing.Size(101, 23)
        Me.Lbl_Books.TabIndex = 81
        Me.Lbl_Books.Text = "Pay from Book"
        '
        'SlcMultiCombo_Books
        '
        Me.SlcMultiCombo_Books.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Books.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Books.Location = New System.Drawing.Point(163, 33)
        Me.SlcMultiCombo_Books.MyId = ""
        Me.SlcMultiCombo_Books.MyText = ""
        Me.SlcMultiCombo_Books.Name = "SlcMultiCombo_Books"
        Me.SlcMultiCombo_Books.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Books.TabIndex = 0
        '
        'Txt_AmountAfterTaxDeduction
        '
        Me.Txt_AmountAfterTaxDeduction.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_AmountAfterTaxDeduction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_AmountAfterTaxDeduction.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAfterTaxDeduction.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_AmountAfterTaxDeduction.Location = New System.Drawing.Point(163, 917)
        Me.Txt_AmountAfterTaxDeduction.Name = "Txt_AmountAfterTaxDeduction"
        Me.Txt_AmountAfterTaxDeduction.Size = New System.Drawing.Size(168, 30)
        Me.Txt_AmountAfterTaxDeduction.TabIndex = 24
        Me.Txt_AmountAfterTaxDeduction.Text = "0.00"
        Me.Txt_AmountAfterTaxDeduction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_AmountAfterTaxDeduction
        '
        Me.Lbl_AmountAfterTaxDeduction.AutoSize = True
        Me.Lbl_AmountAfterTaxDeduction.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AmountAfterTaxDeduction.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AmountAfterTaxDeduction.Location = New System.Drawing.Point(3, 917)
        Me.Lbl_AmountAfterTaxDeduction.Name = "Lbl_AmountAfterTaxDeduction"
        Me.Lbl_AmountAfterTaxDeduction.Size = New System.Drawing.Size(101, 30)
        Me.Lbl_AmountAfterTaxDeduction.TabIndex = 81
        Me.Lbl_AmountAfterTaxDeduction.Text = "Amount after Tax Deduction"
        '
        'Lbl_DepositSlip
        '
        Me.Lbl_DepositSlip.AutoSize = True
        Me.Lbl_DepositSlip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DepositSlip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DepositSlip.Location = New System.Drawing.Point(3, 534)
        Me.Lbl_DepositSlip.Name = "Lbl_DepositSlip"
        Me.Lbl_DepositSlip.Size = New System.Drawing.Size(91, 15)
        Me.Lbl_DepositSlip.TabIndex = 82
        Me.Lbl_DepositSlip.Text = "Deposit Slip No."
        '
        'Txt_DepositSlip
        '
        Me.Txt_DepositSlip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DepositSlip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DepositSlip.Location = New System.Drawing.Point(163, 537)
        Me.Txt_DepositSlip.MaxLength = 45
        Me.Txt_DepositSlip.Name = "Txt_DepositSlip"
        Me.Txt_DepositSlip.Size = New System.Drawing.Size(126, 23)
        Me.Txt_DepositSlip.TabIndex = 13
        '
        'Dt_Cheque
        '
        Me.Dt_Cheque.CalendarForeColor = System.Drawing.Color.MidnightBlue
        Me.Dt_Cheque.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Cheque.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Cheque.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Cheque.Location = New System.Drawing.Point(163, 597)
        Me.Dt_Cheque.Name = "Dt_Cheque"
        Me.Dt_Cheque.Size = New System.Drawing.Size(168, 23)
        Me.Dt_Cheque.TabIndex = 15
        Me.Dt_Cheque.Value = New Date(2018, 5, 4, 0, 0, 0, 0)
        '
        'Lbl_ChqDated
        '
        Me.Lbl_ChqDated.AutoSize = True
        Me.Lbl_ChqDated.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChqDated.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ChqDated.Location = New System.Drawing.Point(3, 594)
        Me.Lbl_ChqDated.Name = "Lbl_ChqDated"
        Me.Lbl_ChqDated.Size = New System.Drawing.Size(66, 15)
        Me.Lbl_ChqDated.TabIndex = 82
        Me.Lbl_ChqDated.Text = "Chq. Dated"
        '
        'Cmb_LetterHead
        '
        Me.Cmb_LetterHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHead.FormattingEnabled = True
        Me.Cmb_LetterHead.Location = New System.Drawing.Point(163, 177)
        Me.Cmb_LetterHead.Name = "Cmb_LetterHead"
        Me.Cmb_LetterHead.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_LetterHead.TabIndex = 3
        '
        'Lbl_LetterHead
        '
        Me.Lbl_LetterHead.AutoSize = True
        Me.Lbl_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LetterHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(3, 174)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_LetterHead.TabIndex = 172
        Me.Lbl_LetterHead.Text = "Head"
        '
        'Txt_Balance
        '
        Me.Txt_Balance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Balance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Balance.Location = New System.Drawing.Point(163, 384)
        Me.Txt_Balance.Name = "Txt_Balance"
        Me.Txt_Balance.Size = New System.Drawing.Size(109, 24)
        Me.Txt_Balance.TabIndex = 6
        '
        'Lbl_Balance
        '
        Me.Lbl_Balance.AutoSize = True
        Me.Lbl_Balance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Balance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Balance.Location = New System.Drawing.Point(3, 384)
        Me.Lbl_Balance.Name = "Lbl_Balance"
        Me.Lbl_Balance.Size = New System.Drawing.Size(96, 15)
        Me.Lbl_Balance.TabIndex = 81
        Me.Lbl_Balance.Text = "Previous Balance"
        '
        'SlcMultiCombo_Rep
        '
        Me.SlcMultiCombo_Rep.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Rep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Rep.Location = New System.Drawing.Point(163, 327)
        Me.SlcMultiCombo_Rep.MyId = ""
        Me.SlcMultiCombo_Rep.MyText = ""
        Me.SlcMultiCombo_Rep.Name = "SlcMultiCombo_Rep"
        Me.SlcMultiCombo_Rep.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Rep.TabIndex = 8
        '
        'Lbl_Rep
        '
        Me.Lbl_Rep.AutoSize = True
        Me.Lbl_Rep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rep.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rep.Location = New System.Drawing.Point(3, 324)
        Me.Lbl_Rep.Name = "Lbl_Rep"
        Me.Lbl_Rep.Size = New System.Drawing.Size(30, 15)
        Me.Lbl_Rep.TabIndex = 81
        Me.Lbl_Rep.Text = "Rep."
        '
        'SlcMultiCombo_Name
        '
        Me.SlcMultiCombo_Name.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Name.Location = New System.Drawing.Point(163, 297)
        Me.SlcMultiCombo_Name.MyId = ""
        Me.SlcMultiCombo_Name.MyText = ""
        Me.SlcMultiCombo_Name.Name = "SlcMultiCombo_Name"
        Me.SlcMultiCombo_Name.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Name.TabIndex = 7
        '
        'Lbl_SearchName
        '
        Me.Lbl_SearchName.AutoSize = True
        Me.Lbl_SearchName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SearchName.Location = New System.Drawing.Point(3, 294)
        Me.Lbl_SearchName.Name = "Lbl_SearchName"
        Me.Lbl_SearchName.Size = New System.Drawing.Size(93, 15)
        Me.Lbl_SearchName.TabIndex = 81
        Me.Lbl_SearchName.Text = "Search by Name"
        '
        'Txt_SearchId
        '
        Me.Txt_SearchId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SearchId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_SearchId.Location = New System.Drawing.Point(163, 267)
        Me.Txt_SearchId.Name = "Txt_SearchId"
        Me.Txt_SearchId.Size = New System.Drawing.Size(111, 23)
        Me.Txt_SearchId.TabIndex = 6
        '
        'Lbl_SearchId
        '
        Me.Lbl_SearchId.AutoSize = True
        Me.Lbl_SearchId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SearchId.Location = New System.Drawing.Point(3, 264)
        Me.Lbl_SearchId.Name = "Lbl_SearchId"
        Me.Lbl_SearchId.Size = New System.Drawing.Size(80, 15)
        Me.Lbl_SearchId.TabIndex = 81
        Me.Lbl_SearchId.Text = "Search by No."
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Currency.FormattingEnabled = True
        Me.Cmb_Currency.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Cmb_Currency.Location = New System.Drawing.Point(163, 830)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(109, 23)
        Me.Cmb_Currency.TabIndex = 21
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Currency.Location = New System.Drawing.Point(3, 827)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Size = New System.Drawing.Size(55, 15)
        Me.Lbl_Currency.TabIndex = 81
        Me.Lbl_Currency.Text = "Currency"
        '
        'Lbl_Tax
        '
        Me.Lbl_Tax.AutoSize = True
        Me.Lbl_Tax.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax.Location = New System.Drawing.Point(3, 887)
        Me.Lbl_Tax.Name = "Lbl_Tax"
        Me.Lbl_Tax.Size = New System.Drawing.Size(99, 30)
        Me.Lbl_Tax.TabIndex = 81
        Me.Lbl_Tax.Text = "Less: Tax (%age / Value)"
        '
        'Txt_TaxPercent
        '
        Me.Txt_TaxPercent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TaxPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TaxPercent.Location = New System.Drawing.Point(113, 890)
        Me.Txt_TaxPercent.MaxLength = 45
        Me.Txt_TaxPercent.Name = "Txt_TaxPercent"
        Me.Txt_TaxPercent.Size = New System.Drawing.Size(44, 23)
        Me.Txt_TaxPercent.TabIndex = 15
        Me.Txt_TaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_TaxValue
        '
        Me.Txt_TaxValue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TaxValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TaxValue.Location = New System.Drawing.Point(163, 890)
        Me.Txt_TaxValue.MaxLength = 45
        Me.Txt_TaxValue.Name = "Txt_TaxValue"
        Me.Txt_TaxValue.Size = New System.Drawing.Size(169, 23)
        Me.Txt_TaxValue.TabIndex = 23
        Me.Txt_TaxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Tag
        '
        Me.Lbl_Tag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tag.Location = New System.Drawing.Point(3, 414)
        Me.Lbl_Tag.Name = "Lbl_Tag"
        Me.Lbl_Tag.Size = New System.Drawing.Size(101, 23)
        Me.Lbl_Tag.TabIndex = 81
        Me.Lbl_Tag.Text = "Tag"
        '
        'SlcMultiCombo_Tag
        '
        Me.SlcMultiCombo_Tag.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Tag.Location = New System.Drawing.Point(163, 417)
        Me.SlcMultiCombo_Tag.MyId = ""
        Me.SlcMultiCombo_Tag.MyText = ""
        Me.SlcMultiCombo_Tag.Name = "SlcMultiCombo_Tag"
        Me.SlcMultiCombo_Tag.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Tag.TabIndex = 10
        '
        'SlcMultiCombo_AgainstTransAcc
        '
        Me.SlcMultiCombo_AgainstTransAcc.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_AgainstTransAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_AgainstTransAcc.Location = New System.Drawing.Point(163, 3)
        Me.SlcMultiCombo_AgainstTransAcc.MyId = ""
        Me.SlcMultiCombo_AgainstTransAcc.MyText = ""
        Me.SlcMultiCombo_AgainstTransAcc.Name = "SlcMultiCombo_AgainstTransAcc"
        Me.SlcMultiCombo_AgainstTransAcc.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_AgainstTransAcc.TabIndex = 0
        '
        'Lbl_AmountAfterTaxAddition
        '
        Me.Lbl_AmountAfterTaxAddition.AutoSize = True
        Me.Lbl_AmountAfterTaxAddition.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AmountAfterTaxAddition.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AmountAfterTaxAddition.Location = New System.Drawing.Point(3, 977)
        Me.Lbl_AmountAfterTaxAddition.Name = "Lbl_AmountAfterTaxAddition"
        Me.Lbl_AmountAfterTaxAddition.Size = New System.Drawing.Size(101, 30)
        Me.Lbl_AmountAfterTaxAddition.TabIndex = 82
        Me.Lbl_AmountAfterTaxAddition.Text = "Amount after Tax Addition"
        '
        'Txt_Narration_Urdu
        '
        Me.Txt_Narration_Urdu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Narration_Urdu.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Narration_Urdu.Location = New System.Drawing.Point(163, 770)
        Me.Txt_Narration_Urdu.Multiline = True
        Me.Txt_Narration_Urdu.Name = "Txt_Narration_Urdu"
        Me.Txt_Narration_Urdu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txt_Narration_Urdu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Narration_Urdu.Size = New System.Drawing.Size(361, 54)
        Me.Txt_Narration_Urdu.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(75, 767)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 15)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "بیانیہ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_CurrentBalance
        '
        Me.Lbl_CurrentBalance.AutoSize = True
        Me.Lbl_CurrentBalance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CurrentBalance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CurrentBalance.Location = New System.Drawing.Point(3, 1007)
        Me.Lbl_CurrentBalance.Name = "Lbl_CurrentBalance"
        Me.Lbl_CurrentBalance.Size = New System.Drawing.Size(91, 15)
        Me.Lbl_CurrentBalance.TabIndex = 175
        Me.Lbl_CurrentBalance.Text = "Current Balance"
        '
        'Txt_CurrentBalance
        '
        Me.Txt_CurrentBalance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CurrentBalance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CurrentBalance.Location = New System.Drawing.Point(163, 1007)
        Me.Txt_CurrentBalance.Name = "Txt_CurrentBalance"
        Me.Txt_CurrentBalance.Size = New System.Drawing.Size(109, 24)
        Me.Txt_CurrentBalance.TabIndex = 176
        '
        'Tmr_BlinkObject
        '
        Me.Tmr_BlinkObject.Interval = 500
        '
        'Bw_PartyBalance
        '
        Me.Bw_PartyBalance.WorkerSupportsCancellation = True
        '
        'Lbl_BalanceBook
        '
        Me.Lbl_BalanceBook.AutoSize = True
        Me.Lbl_BalanceBook.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BalanceBook.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BalanceBook.Location = New System.Drawing.Point(3, 90)
        Me.Lbl_BalanceBook.Name = "Lbl_BalanceBook"
        Me.Lbl_BalanceBook.Size = New System.Drawing.Size(96, 15)
        Me.Lbl_BalanceBook.TabIndex = 82
        Me.Lbl_BalanceBook.Text = "Previous Balance"
        '
        'Txt_BalanceBook
        '
        Me.Txt_BalanceBook.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BalanceBook.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_BalanceBook.Location = New System.Drawing.Point(163, 90)
        Me.Txt_BalanceBook.Name = "Txt_BalanceBook"
        Me.Txt_BalanceBook.Size = New System.Drawing.Size(109, 24)
        Me.Txt_BalanceBook.TabIndex = 81
        '
        'Frm_PaymentReceiptVoucherAddEdit3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(534, 1070)
        Me.Controls.Add(Me.Tlp_1)
        Me.Controls.Add(Me.Txt_ParentVoucherId2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Lbl_JVId)
        Me.Controls.Add(Me.Txt_VoucherId21)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txt_VoucherId2)
        Me.Controls.Add(Me.Txt_Seq)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_PaymentReceiptVoucherAddEdit3"
        Me.Text = "Frm_PaymentReceiptVoucherAddEdit4"
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
