Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Flp_Touch_M.SuspendLayout()
        Me.Tlp_PartyName_Touch.SuspendLayout()
        Me.Tlp_Table.SuspendLayout()
        Me.Tlp_DeliveryDetail.SuspendLayout()
        Me.Tlp_TouchTransType.SuspendLayout()
        CType(Me.Pic_TouchLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_ItemEntry_Touch.SuspendLayout()
        Me.Tb_AddDeleteEditD_Touch.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.Tlp_DatedSaletax_Touch.SuspendLayout()
        Me.Tlp_DisplayId_Touch.SuspendLayout()
        CType(Me.Grd_SaleTax_Touch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_TouchItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_TouchTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Status.SuspendLayout()
        CType(Me.SplitContainer_Balances, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Balances.Panel1.SuspendLayout()
        Me.SplitContainer_Balances.Panel2.SuspendLayout()
        Me.SplitContainer_Balances.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer_Ledger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Ledger.Panel1.SuspendLayout()
        Me.SplitContainer_Ledger.Panel2.SuspendLayout()
        Me.SplitContainer_Ledger.SuspendLayout()
        CType(Me.Grd_TableStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_List.SuspendLayout()
        Me.Flp_List.SuspendLayout()
        Me.Tlp_LetterHeadFind.SuspendLayout()
        Me.Tlp_DateFindFromTo.SuspendLayout()
        Me.Tlp_VoucherIdFromTo.SuspendLayout()
        Me.Tlp_RefFind.SuspendLayout()
        Me.Tlp_VehicleFind.SuspendLayout()
        Me.Tlp_RepFind.SuspendLayout()
        Me.Tlp_MmFind.SuspendLayout()
        Me.Tlp_CustomerFind.SuspendLayout()
        Me.Tlp_FindCustCellNumber.SuspendLayout()
        Me.Tlp_FindCustName.SuspendLayout()
        Me.Tlp_FindCustAddress.SuspendLayout()
        Me.Tlp_LocationFindFrom.SuspendLayout()
        Me.Tlp_LocationFindTo.SuspendLayout()
        Me.Tlp_Barcode.SuspendLayout()
        Me.Tlp_ItemFind.SuspendLayout()
        Me.Tlp_LineRemarksFind.SuspendLayout()
        Me.Tlp_RateFind.SuspendLayout()
        Me.Tlp_RemarksFind.SuspendLayout()
        Me.Tlp_SerializedInventory.SuspendLayout()
        Me.Tlp_ShowResult.SuspendLayout()
        Me.Panel_ChangeRep.SuspendLayout()
        Me.Tb_ChangeRep.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Options.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_GainLedgerAccount.SuspendLayout()
        Me.Tlp_FixedLedgerAccount.SuspendLayout()
        Me.Tlp_JobLedgerAccount.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dt_SaleTax
        '
        Me.Dt_SaleTax.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_SaleTax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_SaleTax.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_SaleTax.Location = New System.Drawing.Point(104, 3)
        Me.Dt_SaleTax.Name = "Dt_SaleTax"
        Me.Dt_SaleTax.Size = New System.Drawing.Size(177, 22)
        Me.Dt_SaleTax.TabIndex = 0
        '
        'Lbl_DtSaleTax
        '
        Me.Lbl_DtSaleTax.AutoSize = True
        Me.Lbl_DtSaleTax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DtSaleTax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DtSaleTax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DtSaleTax.Name = "Lbl_DtSaleTax"
        Me.Lbl_DtSaleTax.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_DtSaleTax.TabIndex = 164
        Me.Lbl_DtSaleTax.Text = "Date"
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(1252, 40)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(279, 48)
        Me.Txt_Remarks.TabIndex = 22
        '
        'lbl_Remarks
        '
        Me.lbl_Remarks.AutoSize = True
        Me.lbl_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Remarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Remarks.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Remarks.Name = "lbl_Remarks"
        Me.lbl_Remarks.Size = New System.Drawing.Size(50, 13)
        Me.lbl_Remarks.TabIndex = 157
        Me.lbl_Remarks.Text = "Remarks"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Ref.MaxLength = 249
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(177, 22)
        Me.Txt_Ref.TabIndex = 1
        '
        'lbl_Representative
        '
        Me.lbl_Representative.AutoSize = True
        Me.lbl_Representative.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Representative.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Representative.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Representative.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Representative.Name = "lbl_Representative"
        Me.lbl_Representative.Size = New System.Drawing.Size(30, 13)
        Me.lbl_Representative.TabIndex = 185
        Me.lbl_Representative.Text = "Rep."
        '
        'Cmb_Representative
        '
        Me.Cmb_Representative.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Representative.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Representative.FormattingEnabled = True
        Me.Cmb_Representative.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Representative.Name = "Cmb_Representative"
        Me.Cmb_Representative.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_Representative.TabIndex = 11
        '
        'lbl_Middleman
        '
        Me.lbl_Middleman.AutoSize = True
        Me.lbl_Middleman.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Middleman.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Middleman.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Middleman.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Middleman.Name = "lbl_Middleman"
        Me.lbl_Middleman.Size = New System.Drawing.Size(65, 13)
        Me.lbl_Middleman.TabIndex = 183
        Me.lbl_Middleman.Text = "Middleman"
        '
        'Cmb_Middleman
        '
        Me.Cmb_Middleman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Middleman.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Middleman.FormattingEnabled = True
        Me.Cmb_Middleman.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Middleman.Name = "Cmb_Middleman"
        Me.Cmb_Middleman.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_Middleman.TabIndex = 12
        '
        'Lbl_FreightAccount
        '
        Me.Lbl_FreightAccount.AutoSize = True
        Me.Lbl_FreightAccount.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FreightAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FreightAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FreightAccount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_FreightAccount.Name = "Lbl_FreightAccount"
        Me.Lbl_FreightAccount.Size = New System.Drawing.Size(86, 26)
        Me.Lbl_FreightAccount.TabIndex = 179
        Me.Lbl_FreightAccount.Text = "Freight on A/c. of"
        '
        'Cmb_FreightAccount
        '
        Me.Cmb_FreightAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FreightAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FreightAccount.FormattingEnabled = True
        Me.Cmb_FreightAccount.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_FreightAccount.Name = "Cmb_FreightAccount"
        Me.Cmb_FreightAccount.Size = New System.Drawing.Size(177, 21)
        Me.Cmb_FreightAccount.TabIndex = 14
        '
        'Txt_FreightCharges
        '
        Me.Txt_FreightCharges.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightCharges.Location = New System.Drawing.Point(104, 29)
        Me.Txt_FreightCharges.MaxLength = 249
        Me.Txt_FreightCharges.Name = "Txt_FreightCharges"
        Me.Txt_FreightCharges.Size = New System.Drawing.Size(177, 22)
        Me.Txt_FreightCharges.TabIndex = 15
        '
        'lbl_FreightAmount
        '
        Me.lbl_FreightAmount.AutoSize = True
        Me.lbl_FreightAmount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FreightAmount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_FreightAmount.Location = New System.Drawing.Point(3, 26)
        Me.lbl_FreightAmount.Name = "lbl_FreightAmount"
        Me.lbl_FreightAmount.Size = New System.Drawing.Size(89, 13)
        Me.lbl_FreightAmount.TabIndex = 177
        Me.lbl_FreightAmount.Text = "Freight Charges"
        '
        'Txt_Vehicle
        '
        Me.Txt_Vehicle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Vehicle.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Vehicle.MaxLength = 249
        Me.Txt_Vehicle.Name = "Txt_Vehicle"
        Me.Txt_Vehicle.Size = New System.Drawing.Size(177, 22)
        Me.Txt_Vehicle.TabIndex = 13
        '
        'Lbl_Vehicle
        '
        Me.Lbl_Vehicle.AutoSize = True
        Me.Lbl_Vehicle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Vehicle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Vehicle.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Vehicle.Name = "Lbl_Vehicle"
        Me.Lbl_Vehicle.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Vehicle.TabIndex = 175
        Me.Lbl_Vehicle.Text = "Vehicle No."
        '
        'Lbl_PaymentTerms
        '
        Me.Lbl_PaymentTerms.AutoSize = True
        Me.Lbl_PaymentTerms.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PaymentTerms.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PaymentTerms.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PaymentTerms.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PaymentTerms.Name = "Lbl_PaymentTerms"
        Me.Lbl_PaymentTerms.Size = New System.Drawing.Size(81, 13)
        Me.Lbl_PaymentTerms.TabIndex = 173
        Me.Lbl_PaymentTerms.Text = "Payment Terms"
        '
        'Cmb_PaymentTerms
        '
        Me.Cmb_PaymentTerms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PaymentTerms.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_PaymentTerms.FormattingEnabled = True
        Me.Cmb_PaymentTerms.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_PaymentTerms.Name = "Cmb_PaymentTerms"
        Me.Cmb_PaymentTerms.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_PaymentTerms.TabIndex = 16
        '
        'Lbl_LetterHead
        '
        Me.Lbl_LetterHead.AutoSize = True
        Me.Lbl_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LetterHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_LetterHead.TabIndex = 171
        Me.Lbl_LetterHead.Text = "Head"
        '
        'Cmb_LetterHead
        '
        Me.Cmb_LetterHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHead.FormattingEnabled = True
        Me.Cmb_LetterHead.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_LetterHead.Name = "Cmb_LetterHead"
        Me.Cmb_LetterHead.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_LetterHead.TabIndex = 3
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(94, 22)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Lbl_PartyType
        '
        Me.Lbl_PartyType.AutoSize = True
        Me.Lbl_PartyType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PartyType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyType.Name = "Lbl_PartyType"
        Me.Lbl_PartyType.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_PartyType.TabIndex = 168
        Me.Lbl_PartyType.Text = "Type"
        '
        'txt_CustType
        '
        Me.txt_CustType.BackColor = System.Drawing.Color.White
        Me.txt_CustType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CustType.ForeColor = System.Drawing.Color.Black
        Me.txt_CustType.Location = New System.Drawing.Point(104, 0)
        Me.txt_CustType.Name = "txt_CustType"
        Me.txt_CustType.Size = New System.Drawing.Size(175, 20)
        Me.txt_CustType.TabIndex = 167
        Me.txt_CustType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerCellNo
        '
        Me.Txt_CustomerCellNo.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerCellNo.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerCellNo.Location = New System.Drawing.Point(104, 52)
        Me.Txt_CustomerCellNo.Name = "Txt_CustomerCellNo"
        Me.Txt_CustomerCellNo.Size = New System.Drawing.Size(274, 22)
        Me.Txt_CustomerCellNo.TabIndex = 166
        Me.Txt_CustomerCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerDetail
        '
        Me.Txt_CustomerDetail.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerDetail.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerDetail.Location = New System.Drawing.Point(104, 26)
        Me.Txt_CustomerDetail.Name = "Txt_CustomerDetail"
        Me.Txt_CustomerDetail.Size = New System.Drawing.Size(274, 20)
        Me.Txt_CustomerDetail.TabIndex = 165
        Me.Txt_CustomerDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PartyName
        '
        Me.Lbl_PartyName.AutoSize = True
        Me.Lbl_PartyName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyName.Name = "Lbl_PartyName"
        Me.Lbl_PartyName.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_PartyName.TabIndex = 162
        Me.Lbl_PartyName.Text = "Party Name"
        '
        'lbl_Ref
        '
        Me.lbl_Ref.AutoSize = True
        Me.lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Ref.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Ref.Name = "lbl_Ref"
        Me.lbl_Ref.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Ref.TabIndex = 161
        Me.lbl_Ref.Text = "Ref."
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_DisplayId.TabIndex = 153
        Me.Lbl_DisplayId.Text = "Trans #"
        '
        'Lbl_GrandTotal
        '
        Me.Lbl_GrandTotal.AutoSize = True
        Me.Lbl_GrandTotal.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_GrandTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_GrandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GrandTotal.ForeColor = System.Drawing.Color.White
        Me.Lbl_GrandTotal.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_GrandTotal.Name = "Lbl_GrandTotal"
        Me.Lbl_GrandTotal.Size = New System.Drawing.Size(154, 20)
        Me.Lbl_GrandTotal.TabIndex = 179
        Me.Lbl_GrandTotal.Text = "TOTAL"
        '
        'Lbl_TotalTax
        '
        Me.Lbl_TotalTax.AutoSize = True
        Me.Lbl_TotalTax.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalTax.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalTax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalTax.Name = "Lbl_TotalTax"
        Me.Lbl_TotalTax.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalTax.TabIndex = 177
        Me.Lbl_TotalTax.Text = "Total Tax"
        '
        'Lbl_SubTotalBeforeTax
        '
        Me.Lbl_SubTotalBeforeTax.AutoSize = True
        Me.Lbl_SubTotalBeforeTax.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_SubTotalBeforeTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_SubTotalBeforeTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubTotalBeforeTax.ForeColor = System.Drawing.Color.White
        Me.Lbl_SubTotalBeforeTax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SubTotalBeforeTax.Name = "Lbl_SubTotalBeforeTax"
        Me.Lbl_SubTotalBeforeTax.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_SubTotalBeforeTax.TabIndex = 175
        Me.Lbl_SubTotalBeforeTax.Text = "Sub. Total"
        '
        'Lbl_TotalDisc
        '
        Me.Lbl_TotalDisc.AutoSize = True
        Me.Lbl_TotalDisc.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalDisc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalDisc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalDisc.Name = "Lbl_TotalDisc"
        Me.Lbl_TotalDisc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalDisc.TabIndex = 173
        Me.Lbl_TotalDisc.Text = "Total Disc."
        '
        'Lbl_TotalTradeOffer
        '
        Me.Lbl_TotalTradeOffer.AutoSize = True
        Me.Lbl_TotalTradeOffer.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalTradeOffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalTradeOffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalTradeOffer.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalTradeOffer.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalTradeOffer.Name = "Lbl_TotalTradeOffer"
        Me.Lbl_TotalTradeOffer.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalTradeOffer.TabIndex = 171
        Me.Lbl_TotalTradeOffer.Text = "Total T/Off"
        '
        'Grd_SaleTax
        '
        Me.Grd_SaleTax.AllowUserToAddRows = False
        Me.Grd_SaleTax.AllowUserToDeleteRows = False
        Me.Grd_SaleTax.AllowUserToResizeColumns = False
        Me.Grd_SaleTax.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_SaleTax.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_SaleTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_SaleTax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_SaleTax.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_SaleTax.GridColor = System.Drawing.Color.White
        Me.Grd_SaleTax.Location = New System.Drawing.Point(3, 92)
        Me.Grd_SaleTax.MultiSelect = False
        Me.Grd_SaleTax.Name = "Grd_SaleTax"
        Me.Grd_SaleTax.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_SaleTax.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_SaleTax.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_SaleTax.ShowCellErrors = False
        Me.Grd_SaleTax.ShowEditingIcon = False
        Me.Grd_SaleTax.ShowRowErrors = False
        Me.Grd_SaleTax.Size = New System.Drawing.Size(2216, 68)
        Me.Grd_SaleTax.TabIndex = 2
        Me.Grd_SaleTax.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Tlp_ItemEntry)
        Me.Panel1.Controls.Add(Me.Tlp_Filter)
        Me.Panel1.Controls.Add(Me.Tb_AddDeleteEditD)
        Me.Panel1.Controls.Add(Me.Grd_SaleTax)
        Me.Panel1.Location = New System.Drawing.Point(-833, 461)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(2222, 166)
        Me.Panel1.TabIndex = 3
        '
        'Tlp_ItemEntry
        '
        Me.Tlp_ItemEntry.AutoSize = True
        Me.Tlp_ItemEntry.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemEntry.BackColor = System.Drawing.Color.Transparent
        Me.Tlp_ItemEntry.ColumnCount = 24
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsDisc2Percent, 15, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_GroupTag, 0, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Txt_GroupTag, 0, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_Sizes, 7, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_Colors, 8, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_Color, 8, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_Size, 7, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_UnitRate, 12, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_Units, 10, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblLocationTo, 3, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblLocationFrom, 2, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_CmbTransType, 19, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblTransType, 19, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.SlcMultiCombo_ItemAddbyBarcode, 5, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.tb_LblItemLocalId, 1, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemName, 5, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsCostRate, 23, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsCostRate, 23, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsQty, 11, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsBalQtyC, 21, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsBalQtyC, 21, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_MinRate, 20, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsDiscValue, 14, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsMinRate, 20, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label1, 18, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsBarcode, 4, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsQtyC, 9, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsRateC, 11, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDiscPercent, 13, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDiscValue, 14, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsTaxPercent, 17, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsBalQtyCPL, 22, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsBalQtyCPL, 22, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDisc2Value, 16, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label78, 6, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmd_ScanCodesAdd, 6, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDisc2Percent, 15, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsDisc2Value, 16, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label39, 10, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsTaxValue, 18, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label40, 12, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label2, 17, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsDiscPercent, 13, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label7, 9, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label9, 1, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.SlcMultiCombo_FromLocation, 2, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsBarcode, 4, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.SlcMultiCombo_ToLocation, 3, 1)
        Me.Tlp_ItemEntry.Location = New System.Drawing.Point(3, 30)
        Me.Tlp_ItemEntry.Name = "Tlp_ItemEntry"
        Me.Tlp_ItemEntry.RowCount = 2
        Me.Tlp_ItemEntry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemEntry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ItemEntry.Size = New System.Drawing.Size(2210, 56)
        Me.Tlp_ItemEntry.TabIndex = 1
        '
        'Tb_LblItemsDisc2Percent
        '
        Me.Tb_LblItemsDisc2Percent.BackColor = System.Drawing.Color.PaleVioletRed
        Me.Tb_LblItemsDisc2Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LblItemsDisc2Percent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LblItemsDisc2Percent.ForeColor = System.Drawing.Color.White
        Me.Tb_LblItemsDisc2Percent.Location = New System.Drawing.Point(1568, 0)
        Me.Tb_LblItemsDisc2Percent.Name = "Tb_LblItemsDisc2Percent"
        Me.Tb_LblItemsDisc2Percent.Size = New System.Drawing.Size(44, 30)
        Me.Tb_LblItemsDisc2Percent.TabIndex = 13062
        Me.Tb_LblItemsDisc2Percent.Text = "Disc %"
        Me.Tb_LblItemsDisc2Percent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_GroupTag
        '
        Me.Lbl_GroupTag.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_GroupTag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_GroupTag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GroupTag.ForeColor = System.Drawing.Color.White
        Me.Lbl_GroupTag.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_GroupTag.Name = "Lbl_GroupTag"
        Me.Lbl_GroupTag.Size = New System.Drawing.Size(59, 30)
        Me.Lbl_GroupTag.TabIndex = 13067
        Me.Lbl_GroupTag.Text = "Group"
        Me.Lbl_GroupTag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_GroupTag
        '
        Me.Txt_GroupTag.BackColor = System.Drawing.Color.White
        Me.Txt_GroupTag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_GroupTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Txt_GroupTag.ForeColor = System.Drawing.Color.Black
        Me.Txt_GroupTag.Location = New System.Drawing.Point(3, 33)
        Me.Txt_GroupTag.Name = "Txt_GroupTag"
        Me.Txt_GroupTag.Size = New System.Drawing.Size(59, 20)
        Me.Txt_GroupTag.TabIndex = 0
        Me.Txt_GroupTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_Sizes
        '
        Me.Cmb_Sizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Sizes.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Sizes.FormattingEnabled = True
        Me.Cmb_Sizes.Location = New System.Drawing.Point(1078, 33)
        Me.Cmb_Sizes.Name = "Cmb_Sizes"
        Me.Cmb_Sizes.Size = New System.Drawing.Size(59, 21)
        Me.Cmb_Sizes.TabIndex = 4
        '
        'Cmb_Colors
        '
        Me.Cmb_Colors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Colors.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Colors.FormattingEnabled = True
        Me.Cmb_Colors.Location = New System.Drawing.Point(1143, 33)
        Me.Cmb_Colors.Name = "Cmb_Colors"
        Me.Cmb_Colors.Size = New System.Drawing.Size(59, 21)
        Me.Cmb_Colors.TabIndex = 5
        '
        'Lbl_Color
        '
        Me.Lbl_Color.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_Color.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Color.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Color.ForeColor = System.Drawing.Color.White
        Me.Lbl_Color.Location = New System.Drawing.Point(1143, 0)
        Me.Lbl_Color.Name = "Lbl_Color"
        Me.Lbl_Color.Size = New System.Drawing.Size(59, 30)
        Me.Lbl_Color.TabIndex = 196
        Me.Lbl_Color.Text = "Color"
        Me.Lbl_Color.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Size
        '
        Me.Lbl_Size.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_Size.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Size.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Size.ForeColor = System.Drawing.Color.White
        Me.Lbl_Size.Location = New System.Drawing.Point(1078, 0)
        Me.Lbl_Size.Name = "Lbl_Size"
        Me.Lbl_Size.Size = New System.Drawing.Size(59, 30)
        Me.Lbl_Size.TabIndex = 196
        Me.Lbl_Size.Text = "Size"
        Me.Lbl_Size.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmb_UnitRate
        '
        Me.Cmb_UnitRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_UnitRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitRate.FormattingEnabled = True
        Me.Cmb_UnitRate.Location = New System.Drawing.Point(1388, 33)
        Me.Cmb_UnitRate.Name = "Cmb_UnitRate"
        Me.Cmb_UnitRate.Size = New System.Drawing.Size(59, 21)
        Me.Cmb_UnitRate.TabIndex = 9
        '
        'Cmb_Units
        '
        Me.Cmb_Units.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_Units.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Units.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Units.FormattingEnabled = True
        Me.Cmb_Units.Location = New System.Drawing.Point(1258, 33)
        Me.Cmb_Units.Name = "Cmb_Units"
        Me.Cmb_Units.Size = New System.Drawing.Size(59, 21)
        Me.Cmb_Units.TabIndex = 7
        '
        'Tb_LblLocationTo
        '
        Me.Tb_LblLocationTo.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_LblLocationTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LblLocationTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LblLocationTo.ForeColor = System.Drawing.Color.White
        Me.Tb_LblLocationTo.Location = New System.Drawing.Point(393, 0)
        Me.Tb_LblLocationTo.Name = "Tb_LblLocationTo"
        Me.Tb_LblLocationTo.Size = New System.Drawing.Size(274, 30)
        Me.Tb_LblLocationTo.TabIndex = 13065
        Me.Tb_LblLocationTo.Text = "To Warehouse"
        Me.Tb_LblLocationTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LblLocationFrom
        '
        Me.Tb_LblLocationFrom.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_LblLocationFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LblLocationFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LblLocationFrom.ForeColor = System.Drawing.Color.White
        Me.Tb_LblLocationFrom.Location = New System.Drawing.Point(113, 0)
        Me.Tb_LblLocationFrom.Name = "Tb_LblLocationFrom"
        Me.Tb_LblLocationFrom.Size = New System.Drawing.Size(274, 30)
        Me.Tb_LblLocationFrom.TabIndex = 13063
        Me.Tb_LblLocationFrom.Text = "From Warehouse"
        Me.Tb_LblLocationFrom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_CmbTransType
        '
        Me.Tb_CmbTransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbTransType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_CmbTransType.FormattingEnabled = True
        Me.Tb_CmbTransType.Items.AddRange(New Object() {"Normal", "Return", "Exchange"})
        Me.Tb_CmbTransType.Location = New System.Drawing.Point(1798, 33)
        Me.Tb_CmbTransType.Name = "Tb_CmbTransType"
        Me.Tb_CmbTransType.Size = New System.Drawing.Size(94, 21)
        Me.Tb_CmbTransType.TabIndex = 14
        '
        'Tb_LblTransType
        '
        Me.Tb_LblTransType.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_LblTransType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LblTransType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LblTransType.ForeColor = System.Drawing.Color.White
        Me.Tb_LblTransType.Location = New System.Drawing.Point(1798, 0)
        Me.Tb_LblTransType.Name = "Tb_LblTransType"
        Me.Tb_LblTransType.Size = New System.Drawing.Size(94, 30)
        Me.Tb_LblTransType.TabIndex = 199
        Me.Tb_LblTransType.Text = "Type"
        Me.Tb_LblTransType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlcMultiCombo_ItemAddbyBarcode
        '
        Me.SlcMultiCombo_ItemAddbyBarcode.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemAddbyBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemAddbyBarcode.Location = New System.Drawing.Point(763, 33)
        Me.SlcMultiCombo_ItemAddbyBarcode.MyId = ""
        Me.SlcMultiCombo_ItemAddbyBarcode.MyText = ""
        Me.SlcMultiCombo_ItemAddbyBarcode.Name = "SlcMultiCombo_ItemAddbyBarcode"
        Me.SlcMultiCombo_ItemAddbyBarcode.Size = New System.Drawing.Size(274, 20)
        Me.SlcMultiCombo_ItemAddbyBarcode.TabIndex = 3
        '
        'tb_LblItemLocalId
        '
        Me.tb_LblItemLocalId.AutoSize = True
        Me.tb_LblItemLocalId.BackColor = System.Drawing.Color.Transparent
        Me.tb_LblItemLocalId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_LblItemLocalId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.tb_LblItemLocalId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.tb_LblItemLocalId.Location = New System.Drawing.Point(68, 30)
        Me.tb_LblItemLocalId.Name = "tb_LblItemLocalId"
        Me.tb_LblItemLocalId.Size = New System.Drawing.Size(39, 26)
        Me.tb_LblItemLocalId.TabIndex = 202
        Me.tb_LblItemLocalId.Text = "0"
        Me.tb_LblItemLocalId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LBLItemName
        '
        Me.Tb_LBLItemName.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_LBLItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LBLItemName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LBLItemName.ForeColor = System.Drawing.Color.White
        Me.Tb_LBLItemName.Location = New System.Drawing.Point(763, 0)
        Me.Tb_LBLItemName.Name = "Tb_LBLItemName"
        Me.Tb_LBLItemName.Size = New System.Drawing.Size(274, 30)
        Me.Tb_LBLItemName.TabIndex = 190
        Me.Tb_LBLItemName.Text = "Name"
        Me.Tb_LBLItemName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_TxtItemsCostRate
        '
        Me.Tb_TxtItemsCostRate.AutoSize = True
        Me.Tb_TxtItemsCostRate.BackColor = System.Drawing.Color.Transparent
        Me.Tb_TxtItemsCostRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsCostRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsCostRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_TxtItemsCostRate.Location = New System.Drawing.Point(2148, 30)
        Me.Tb_TxtItemsCostRate.Name = "Tb_TxtItemsCostRate"
        Me.Tb_TxtItemsCostRate.Size = New System.Drawing.Size(59, 26)
        Me.Tb_TxtItemsCostRate.TabIndex = 201
        Me.Tb_TxtItemsCostRate.Text = "0"
        Me.Tb_TxtItemsCostRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LBLItemsCostRate
        '
        Me.Tb_LBLItemsCostRate.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_LBLItemsCostRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LBLItemsCostRate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LBLItemsCostRate.ForeColor = System.Drawing.Color.White
        Me.Tb_LBLItemsCostRate.Location = New System.Drawing.Point(2148, 0)
        Me.Tb_LBLItemsCostRate.Name = "Tb_LBLItemsCostRate"
        Me.Tb_LBLItemsCostRate.Size = New System.Drawing.Size(59, 30)
        Me.Tb_LBLItemsCostRate.TabIndex = 200
        Me.Tb_LBLItemsCostRate.Text = "Cost"
        Me.Tb_LBLItemsCostRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LBLItemsQty
        '
        Me.Tb_LBLItemsQty.BackColor = System.Drawing.Color.MidnightBlue
        Me.Tb_LBLItemsQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LBLItemsQty.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LBLItemsQty.ForeColor = System.Drawing.Color.White
        Me.Tb_LBLItemsQty.Location = New System.Drawing.Point(1323, 0)
        Me.Tb_LBLItemsQty.Name = "Tb_LBLItemsQty"
        Me.Tb_LBLItemsQty.Size = New System.Drawing.Size(59, 30)
        Me.Tb_LBLItemsQty.TabIndex = 194
        Me.Tb_LBLItemsQty.Text = "Rate"
        Me.Tb_LBLItemsQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LBLItemsBalQtyC
        '
        Me.Tb_LBLItemsBalQtyC.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_LBLItemsBalQtyC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LBLItemsBalQtyC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LBLItemsBalQtyC.ForeColor = System.Drawing.Color.White
        Me.Tb_LBLItemsBalQtyC.Location = New System.Drawing.Point(1963, 0)
        Me.Tb_LBLItemsBalQtyC.Name = "Tb_LBLItemsBalQtyC"
        Me.Tb_LBLItemsBalQtyC.Size = New System.Drawing.Size(59, 30)
        Me.Tb_LBLItemsBalQtyC.TabIndex = 198
        Me.Tb_LBLItemsBalQtyC.Text = "Bal Qty"
        Me.Tb_LBLItemsBalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_TxtItemsBalQtyC
        '
        Me.Tb_TxtItemsBalQtyC.AutoSize = True
        Me.Tb_TxtItemsBalQtyC.BackColor = System.Drawing.Color.Transparent
        Me.Tb_TxtItemsBalQtyC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsBalQtyC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsBalQtyC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_TxtItemsBalQtyC.Location = New System.Drawing.Point(1963, 30)
        Me.Tb_TxtItemsBalQtyC.Name = "Tb_TxtItemsBalQtyC"
        Me.Tb_TxtItemsBalQtyC.Size = New System.Drawing.Size(59, 26)
        Me.Tb_TxtItemsBalQtyC.TabIndex = 199
        Me.Tb_TxtItemsBalQtyC.Text = "0"
        Me.Tb_TxtItemsBalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_MinRate
        '
        Me.Lbl_MinRate.BackColor = System.Drawing.Color.SteelBlue
        Me.Lbl_MinRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_MinRate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MinRate.ForeColor = System.Drawing.Color.White
        Me.Lbl_MinRate.Location = New System.Drawing.Point(1898, 0)
        Me.Lbl_MinRate.Name = "Lbl_MinRate"
        Me.Lbl_MinRate.Size = New System.Drawing.Size(59, 30)
        Me.Lbl_MinRate.TabIndex = 198
        Me.Lbl_MinRate.Text = "Min. Rate"
        Me.Lbl_MinRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LblItemsDiscValue
        '
        Me.Tb_LblItemsDiscValue.BackColor = System.Drawing.Color.Tomato
        Me.Tb_LblItemsDiscValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LblItemsDiscValue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LblItemsDiscValue.ForeColor = System.Drawing.Color.White
        Me.Tb_LblItemsDiscValue.Location = New System.Drawing.Point(1503, 0)
        Me.Tb_LblItemsDiscValue.Name = "Tb_LblItemsDiscValue"
        Me.Tb_LblItemsDiscValue.Size = New System.Drawing.Size(59, 30)
        Me.Tb_LblItemsDiscValue.TabIndex = 198
        Me.Tb_LblItemsDiscValue.Text = "Disc Value"
        Me.Tb_LblItemsDiscValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_TxtItemsMinRate
        '
        Me.Tb_TxtItemsMinRate.AutoSize = True
        Me.Tb_TxtItemsMinRate.BackColor = System.Drawing.Color.Transparent
        Me.Tb_TxtItemsMinRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsMinRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsMinRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_TxtItemsMinRate.Location = New System.Drawing.Point(1898, 30)
        Me.Tb_TxtItemsMinRate.Name = "Tb_TxtItemsMinRate"
        Me.Tb_TxtItemsMinRate.Size = New System.Drawing.Size(59, 26)
        Me.Tb_TxtItemsMinRate.TabIndex = 199
        Me.Tb_TxtItemsMinRate.Text = "0"
        Me.Tb_TxtItemsMinRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkRed
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(1733, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 30)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "Tax Value"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_TxtItemsBarcode
        '
        Me.Tb_TxtItemsBarcode.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsBarcode.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsBarcode.Location = New System.Drawing.Point(673, 33)
        Me.Tb_TxtItemsBarcode.MaxLength = 249
        Me.Tb_TxtItemsBarcode.Name = "Tb_TxtItemsBarcode"
        Me.Tb_TxtItemsBarcode.Size = New System.Drawing.Size(84, 20)
        Me.Tb_TxtItemsBarcode.TabIndex = 2
        Me.Tb_TxtItemsBarcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsQtyC
        '
        Me.Tb_TxtItemsQtyC.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsQtyC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsQtyC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsQtyC.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsQtyC.Location = New System.Drawing.Point(1208, 33)
        Me.Tb_TxtItemsQtyC.Name = "Tb_TxtItemsQtyC"
        Me.Tb_TxtItemsQtyC.Size = New System.Drawing.Size(44, 20)
        Me.Tb_TxtItemsQtyC.TabIndex = 6
        Me.Tb_TxtItemsQtyC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsRateC
        '
        Me.Tb_TxtItemsRateC.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsRateC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsRateC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsRateC.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsRateC.Location = New System.Drawing.Point(1323, 33)
        Me.Tb_TxtItemsRateC.Name = "Tb_TxtItemsRateC"
        Me.Tb_TxtItemsRateC.Size = New System.Drawing.Size(59, 20)
        Me.Tb_TxtItemsRateC.TabIndex = 8
        Me.Tb_TxtItemsRateC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsDiscPercent
        '
        Me.Tb_TxtItemsDiscPercent.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsDiscPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsDiscPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsDiscPercent.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsDiscPercent.Location = New System.Drawing.Point(1453, 33)
        Me.Tb_TxtItemsDiscPercent.Name = "Tb_TxtItemsDiscPercent"
        Me.Tb_TxtItemsDiscPercent.Size = New System.Drawing.Size(44, 20)
        Me.Tb_TxtItemsDiscPercent.TabIndex = 10
        Me.Tb_TxtItemsDiscPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsDiscValue
        '
        Me.Tb_TxtItemsDiscValue.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsDiscValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsDiscValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsDiscValue.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsDiscValue.Location = New System.Drawing.Point(1503, 33)
        Me.Tb_TxtItemsDiscValue.Name = "Tb_TxtItemsDiscValue"
        Me.Tb_TxtItemsDiscValue.Size = New System.Drawing.Size(59, 20)
        Me.Tb_TxtItemsDiscValue.TabIndex = 11
        Me.Tb_TxtItemsDiscValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsTaxPercent
        '
        Me.Tb_TxtItemsTaxPercent.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsTaxPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsTaxPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsTaxPercent.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsTaxPercent.Location = New System.Drawing.Point(1683, 33)
        Me.Tb_TxtItemsTaxPercent.Name = "Tb_TxtItemsTaxPercent"
        Me.Tb_TxtItemsTaxPercent.Size = New System.Drawing.Size(44, 20)
        Me.Tb_TxtItemsTaxPercent.TabIndex = 12
        Me.Tb_TxtItemsTaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsBalQtyCPL
        '
        Me.Tb_TxtItemsBalQtyCPL.AutoSize = True
    End Sub

    Friend WithEvents Dt_SaleTax As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DtSaleTax As System.Windows.Forms.Label
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Representative As System.Windows.Forms.Label
    Friend WithEvents Cmb_Representative As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Middleman As System.Windows.Forms.Label
    Friend WithEvents Cmb_Middleman As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FreightAccount As System.Windows.Forms.Label
    Friend WithEvents Cmb_FreightAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_FreightCharges As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FreightAmount As System.Windows.Forms.Label
    Friend WithEvents Txt_Vehicle As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Vehicle As System.Windows.Forms.Label
    Friend WithEvents Lbl_PaymentTerms As System.Windows.Forms.Label
    Friend WithEvents Cmb_PaymentTerms As System.Windows.Forms.ComboBox
    Private WithEvents Lbl_LetterHead As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHead As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_PartyType As System.Windows.Forms.Label
    Friend WithEvents txt_CustType As System.Windows.Forms.Label
    Friend WithEvents Txt_CustomerCellNo As System.Windows.Forms.Label
    Friend WithEvents Txt_CustomerDetail As System.Windows.Forms.Label
    Friend WithEvents Lbl_PartyName As System.Windows.Forms.Label
    Friend WithEvents lbl_Ref As System.Windows.Forms.Label
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    Friend WithEvents Lbl_GrandTotal As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotalTax As System.Windows.Forms.Label
    Friend WithEvents Lbl_SubTotalBeforeTax As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotalDisc As System.Windows.Forms.Label
    Friend WithEvents Lbl_TotalTradeOffer As System.Windows.Forms.Label
    Friend WithEvents Grd_SaleTax As System.Windows.Forms.DataGridView
    Private WithEvents bg_LoadRates As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Tlp_ItemEntry As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tb_CmbTransType As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_LblTransType As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ItemAddbyBarcode As slcMultiCombo.SlcMultiCombo
    Private WithEvents tb_LblItemLocalId As System.Windows.Forms.Label
    Friend WithEvents Tb_LBLItemName As System.Windows.Forms.Label
    Friend WithEvents Tb_TxtItemsCostRate As System.Windows.Forms.Label
    Friend WithEvents Tb_LBLItemsCostRate As System.Windows.Forms.Label
    Friend WithEvents Tb_LBLItemsQty As System.Windows.Forms.Label
    Friend WithEvents Tb_LBLItemsBalQtyC As System.Windows.Forms.Label
    Friend WithEvents Tb_TxtItemsBalQtyC As System.Windows.Forms.Label
    Friend WithEvents Lbl_MinRate As System.Windows.Forms.Label
    Friend WithEvents Tb_LblItemsDiscValue As System.Windows.Forms.Label
    Friend WithEvents Tb_TxtItemsMinRate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tb_TxtItemsBarcode As System.Windows.Forms.TextBox
    Friend WithEvents Tb_TxtItemsQtyC As System.Windows.Forms.TextBox
    Friend WithEvents Tb_TxtItemsRateC As System.Windows.Forms.TextBox
    Friend WithEvents Tb_TxtItemsDiscPercent As System.Windows.Forms.TextBox
    Friend WithEvents Tb_TxtItemsDiscValue As System.Windows.Forms.TextBox
    Friend WithEvents Tb_TxtItemsTaxPercent As System.Windows.Forms.TextBox
    Friend WithEvents Tb_TxtItemsBalQtyCPL As System.Windows.Forms.Label
    Private WithEvents Tb_LBLItemsBalQtyCPL As System.Windows.Forms.Label
    Friend WithEvents Tb_TxtItemsDisc2Value As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Cmd_ScanCodesAdd As System.Windows.Forms.Button
    Friend WithEvents Tb_TxtItemsDisc2Percent As System.Windows.Forms.TextBox
    Friend WithEvents Tb_LblItemsDisc2Value As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Tb_TxtItemsTaxValue As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tb_LBLItemsDiscPercent As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_FromLocation As slcMultiCombo.SlcMultiCombo
    Private WithEvents Tb_LBLItemsBarcode As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ToLocation As slcMultiCombo.SlcMultiCombo
    Private WithEvents Tb_LblItemsDisc2Percent As System.Windows.Forms.Label
    Friend WithEvents Lbl_GroupTag As Label
    Friend WithEvents Txt_GroupTag As TextBox
    Friend WithEvents Cmb_Sizes As ComboBox
    Friend WithEvents Cmb_Colors As ComboBox
    Friend WithEvents Lbl_Color As Label
    Friend WithEvents Lbl_Size As Label
    Friend WithEvents Cmb_UnitRate As ComboBox
    Friend WithEvents Cmb_Units As ComboBox
    Private WithEvents Tb_LblLocationTo As Label
    Private WithEvents Tb_LblLocationFrom As Label
End Class
