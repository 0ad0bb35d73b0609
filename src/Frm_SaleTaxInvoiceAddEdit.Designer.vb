Partial Class Frm_SaleTaxInvoiceAddEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoiceAddEdit))
        Me.Txt_Barcode = New System.Windows.Forms.TextBox()
        Me.Lbl_Barcode = New System.Windows.Forms.Label()
        Me.Txt_Qty = New System.Windows.Forms.TextBox()
        Me.Lbl_Qty = New System.Windows.Forms.Label()
        Me.Dt_Expiry = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Txt_Weight = New System.Windows.Forms.Label()
        Me.Lbl_Weight = New System.Windows.Forms.Label()
        Me.Txt_DcdId = New System.Windows.Forms.TextBox()
        Me.Txt_TradeOffer = New System.Windows.Forms.TextBox()
        Me.Lbl_TaxValue = New System.Windows.Forms.Label()
        Me.Lbl_TaxPercent = New System.Windows.Forms.Label()
        Me.Lbl_DiscValue = New System.Windows.Forms.Label()
        Me.Lbl_DiscPercent = New System.Windows.Forms.Label()
        Me.Txt_LineTotalBeforeDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_LineTotalBeforeDiscount = New System.Windows.Forms.Label()
        Me.Cmb_UnitRate = New System.Windows.Forms.ComboBox()
        Me.Lbl_TradeOffer = New System.Windows.Forms.Label()
        Me.Cmb_Units = New System.Windows.Forms.ComboBox()
        Me.Txt_LineTotalBeforeTax = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalBeforeTax = New System.Windows.Forms.Label()
        Me.Txt_TaxValue = New System.Windows.Forms.TextBox()
        Me.Txt_LineTotal = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotal = New System.Windows.Forms.Label()
        Me.Txt_TaxPercent = New System.Windows.Forms.TextBox()
        Me.Txt_DiscValue = New System.Windows.Forms.TextBox()
        Me.Txt_DiscPercent = New System.Windows.Forms.TextBox()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Txt_SaleTaxdId = New System.Windows.Forms.TextBox()
        Me.Lbl_item = New System.Windows.Forms.Label()
        Me.TLP_Item = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_ItemHead = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Head = New System.Windows.Forms.Label()
        Me.Lbl_TransType = New System.Windows.Forms.Label()
        Me.Cmb_TransType = New System.Windows.Forms.ComboBox()
        Me.Lbl_ItemLocalId = New System.Windows.Forms.Label()
        Me.Txt_ItemLocalId = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Order = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Order = New System.Windows.Forms.Label()
        Me.Lbl_ToLocation = New System.Windows.Forms.Label()
        Me.Lbl_FromLocation = New System.Windows.Forms.Label()
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox()
        Me.Txt_LineRemarks = New System.Windows.Forms.TextBox()
        Me.Lbl_LineRemarks = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Job = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Job = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Serial = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_FromLocation = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_ToLocation = New slcMultiCombo.slcMultiCombo()
        Me.TLP_QtyRate = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_QtyType = New System.Windows.Forms.Label()
        Me.Lbl_Saving = New System.Windows.Forms.Label()
        Me.Txt_Saving = New System.Windows.Forms.TextBox()
        Me.Cmb_UnitSaving = New System.Windows.Forms.ComboBox()
        Me.Cmb_UnitRateMax = New System.Windows.Forms.ComboBox()
        Me.Txt_RateMax = New System.Windows.Forms.TextBox()
        Me.Lbl_RateMax = New System.Windows.Forms.Label()
        Me.Lbl_CostRate = New System.Windows.Forms.Label()
        Me.Txt_Qty2 = New System.Windows.Forms.TextBox()
        Me.Lbl_qty2 = New System.Windows.Forms.Label()
        Me.Lbl_MinRate = New System.Windows.Forms.Label()
        Me.Lbl_BalQty = New System.Windows.Forms.Label()
        Me.Txt_MinRateC = New System.Windows.Forms.Label()
        Me.Cmb_UnitMinRateC = New System.Windows.Forms.Label()
        Me.Txt_BalQtyC = New System.Windows.Forms.Label()
        Me.Cmb_UnitBalQtyC = New System.Windows.Forms.Label()
        Me.Cmb_UnitCostRateC = New System.Windows.Forms.Label()
        Me.Txt_CostRateC = New System.Windows.Forms.Label()
        Me.Cmb_QtyType = New System.Windows.Forms.ComboBox()
        Me.Lbl_Tax2Percent = New System.Windows.Forms.Label()
        Me.Txt_Tax2Percent = New System.Windows.Forms.TextBox()
        Me.Lbl_Tax2Value = New System.Windows.Forms.Label()
        Me.Txt_Tax2Value = New System.Windows.Forms.TextBox()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Cmd_SaveNew = New System.Windows.Forms.Button()
        Me.Lbl_Id = New System.Windows.Forms.Label()
        Me.Panel_SaveCancel = New System.Windows.Forms.Panel()
        Me.Grd_RecentTransactions = New System.Windows.Forms.DataGridView()
        Me.Tlp_Totals = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Wht1Value = New System.Windows.Forms.TextBox()
        Me.Lbl_Wht1Value = New System.Windows.Forms.Label()
        Me.Txt_Wht1Percent = New System.Windows.Forms.TextBox()
        Me.Lbl_Wht1Percent = New System.Windows.Forms.Label()
        Me.Txt_LineTotalBeforeWht = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalBeforeWht = New System.Windows.Forms.Label()
        Me.Txt_DiscOnRate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tlp_PackingWeight = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_ResizePanelPicsD = New System.Windows.Forms.Button()
        Me.Cmd_MovePanelPicsD = New System.Windows.Forms.Button()
        Me.Panel_PicsD = New System.Windows.Forms.Panel()
        Me.Flp_PicsD = New System.Windows.Forms.FlowLayoutPanel()
        Me.trackBarSize = New System.Windows.Forms.TrackBar()
        Me.Tb_PicsD = New System.Windows.Forms.ToolStrip()
        Me.Tb_ScanPicD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_RemovePicD = New System.Windows.Forms.ToolStripButton()
        Me.TLP_Item.SuspendLayout()
        Me.TLP_QtyRate.SuspendLayout()
        Me.Panel_SaveCancel.SuspendLayout()
        CType(Me.Grd_RecentTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Totals.SuspendLayout()
        Me.Tlp_PackingWeight.SuspendLayout()
        Me.Panel_PicsD.SuspendLayout()
        CType(Me.trackBarSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_PicsD.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(83, 179)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 6
        '
        'Lbl_Barcode
        '
        Me.Lbl_Barcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Barcode.AutoSize = True
        Me.Lbl_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Barcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Barcode.Location = New System.Drawing.Point(3, 182)
        Me.Lbl_Barcode.Name = "Lbl_Barcode"
        Me.Lbl_Barcode.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Barcode.TabIndex = 117
        Me.Lbl_Barcode.Text = "Barcode"
        '
        'Txt_Qty
        '
        Me.Txt_Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty.Location = New System.Drawing.Point(87, 55)
        Me.Txt_Qty.Name = "Txt_Qty"
        Me.Txt_Qty.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Qty.TabIndex = 2
        Me.Txt_Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Qty
        '
        Me.Lbl_Qty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Qty.AutoSize = True
        Me.Lbl_Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Qty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Qty.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_Qty.Name = "Lbl_Qty"
        Me.Lbl_Qty.Size = New System.Drawing.Size(27, 13)
        Me.Lbl_Qty.TabIndex = 114
        Me.Lbl_Qty.Text = "Qty."
        '
        'Dt_Expiry
        '
        Me.Dt_Expiry.CustomFormat = "MMM dd, yyyy"
        Me.Dt_Expiry.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Expiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Expiry.Location = New System.Drawing.Point(83, 257)
        Me.Dt_Expiry.Name = "Dt_Expiry"
        Me.Dt_Expiry.Size = New System.Drawing.Size(138, 22)
        Me.Dt_Expiry.TabIndex = 9
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(3, 364)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib5.TabIndex = 174
        Me.Lbl_Attrib5.Text = "Attribs"
        '
        'Lbl_Attrib4
        '
        Me.Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(3, 338)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib4.TabIndex = 173
        Me.Lbl_Attrib4.Text = "Attribs"
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(3, 312)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib3.TabIndex = 172
        Me.Lbl_Attrib3.Text = "Attribs"
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 286)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib2.TabIndex = 171
        Me.Lbl_Attrib2.Text = "Attribs"
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 260)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Attrib1.TabIndex = 166
        Me.Lbl_Attrib1.Text = "Expiry"
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 234)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial.TabIndex = 164
        Me.Lbl_Serial.Text = "Serial"
        '
        'Txt_Weight
        '
        Me.Txt_Weight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Weight.BackColor = System.Drawing.Color.White
        Me.Txt_Weight.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Weight.Location = New System.Drawing.Point(84, 6)
        Me.Txt_Weight.Name = "Txt_Weight"
        Me.Txt_Weight.Size = New System.Drawing.Size(44, 13)
        Me.Txt_Weight.TabIndex = 162
        Me.Txt_Weight.Text = "0"
        Me.Txt_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Weight
        '
        Me.Lbl_Weight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Weight.AutoSize = True
        Me.Lbl_Weight.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Weight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Weight.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Weight.Name = "Lbl_Weight"
        Me.Lbl_Weight.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Weight.TabIndex = 161
        Me.Lbl_Weight.Text = "Weight"
        '
        'Txt_DcdId
        '
        Me.Txt_DcdId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DcdId.Location = New System.Drawing.Point(58, 383)
        Me.Txt_DcdId.Name = "Txt_DcdId"
        Me.Txt_DcdId.Size = New System.Drawing.Size(26, 20)
        Me.Txt_DcdId.TabIndex = 160
        Me.Txt_DcdId.Visible = False
        '
        'Txt_TradeOffer
        '
        Me.Txt_TradeOffer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TradeOffer.Location = New System.Drawing.Point(133, 3)
        Me.Txt_TradeOffer.Name = "Txt_TradeOffer"
        Me.Txt_TradeOffer.Size = New System.Drawing.Size(74, 22)
        Me.Txt_TradeOffer.TabIndex = 0
        Me.Txt_TradeOffer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_TaxValue
        '
        Me.Lbl_TaxValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxValue.AutoSize = True
        Me.Lbl_TaxValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxValue.Location = New System.Drawing.Point(311, 84)
        Me.Lbl_TaxValue.Name = "Lbl_TaxValue"
        Me.Lbl_TaxValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_TaxValue.TabIndex = 159
        Me.Lbl_TaxValue.Text = "Value"
        '
        'Lbl_TaxPercent
        '
        Me.Lbl_TaxPercent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxPercent.AutoSize = True
        Me.Lbl_TaxPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxPercent.Location = New System.Drawing.Point(140, 84)
        Me.Lbl_TaxPercent.Name = "Lbl_TaxPercent"
        Me.Lbl_TaxPercent.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_TaxPercent.TabIndex = 158
        Me.Lbl_TaxPercent.Text = "Add: Tax(1) %"
        '
        'Lbl_DiscValue
        '
        Me.Lbl_DiscValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_DiscValue.AutoSize = True
        Me.Lbl_DiscValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_DiscValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscValue.Location = New System.Drawing.Point(311, 32)
        Me.Lbl_DiscValue.Name = "Lbl_DiscValue"
        Me.Lbl_DiscValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_DiscValue.TabIndex = 157
        Me.Lbl_DiscValue.Text = "Value"
        '
        'Lbl_DiscPercent
        '
        Me.Lbl_DiscPercent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DiscPercent.AutoSize = True
        Me.Lbl_DiscPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_DiscPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscPercent.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_DiscPercent.Name = "Lbl_DiscPercent"
        Me.Lbl_DiscPercent.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_DiscPercent.TabIndex = 156
        Me.Lbl_DiscPercent.Text = "Less: Disc."
        Me.Lbl_DiscPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LineTotalBeforeDiscount
        '
        Me.Txt_LineTotalBeforeDiscount.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalBeforeDiscount.Location = New System.Drawing.Point(352, 3)
        Me.Txt_LineTotalBeforeDiscount.Name = "Txt_LineTotalBeforeDiscount"
        Me.Txt_LineTotalBeforeDiscount.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalBeforeDiscount.TabIndex = 154
        Me.Txt_LineTotalBeforeDiscount.TabStop = False
        Me.Txt_LineTotalBeforeDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_LineTotalBeforeDiscount
        '
        Me.lbl_LineTotalBeforeDiscount.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_LineTotalBeforeDiscount.AutoSize = True
        Me.lbl_LineTotalBeforeDiscount.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_LineTotalBeforeDiscount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_LineTotalBeforeDiscount.Location = New System.Drawing.Point(308, 6)
        Me.lbl_LineTotalBeforeDiscount.Name = "lbl_LineTotalBeforeDiscount"
        Me.lbl_LineTotalBeforeDiscount.Size = New System.Drawing.Size(38, 13)
        Me.lbl_LineTotalBeforeDiscount.TabIndex = 155
        Me.lbl_LineTotalBeforeDiscount.Text = "TOTAL"
        Me.lbl_LineTotalBeforeDiscount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Cmb_UnitRate
        '
        Me.Cmb_UnitRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitRate.FormattingEnabled = True
        Me.Cmb_UnitRate.Location = New System.Drawing.Point(169, 81)
        Me.Cmb_UnitRate.Name = "Cmb_UnitRate"
        Me.Cmb_UnitRate.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_UnitRate.TabIndex = 5
        '
        'Lbl_TradeOffer
        '
        Me.Lbl_TradeOffer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TradeOffer.AutoSize = True
        Me.Lbl_TradeOffer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TradeOffer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TradeOffer.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_TradeOffer.Name = "Lbl_TradeOffer"
        Me.Lbl_TradeOffer.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_TradeOffer.TabIndex = 151
        Me.Lbl_TradeOffer.Text = "Trade Offer"
        '
        'Cmb_Units
        '
        Me.Cmb_Units.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Units.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Units.FormattingEnabled = True
        Me.Cmb_Units.Location = New System.Drawing.Point(169, 55)
        Me.Cmb_Units.Name = "Cmb_Units"
        Me.Cmb_Units.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_Units.TabIndex = 3
        '
        'Txt_LineTotalBeforeTax
        '
        Me.Txt_LineTotalBeforeTax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalBeforeTax.Location = New System.Drawing.Point(352, 55)
        Me.Txt_LineTotalBeforeTax.Name = "Txt_LineTotalBeforeTax"
        Me.Txt_LineTotalBeforeTax.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalBeforeTax.TabIndex = 11
        Me.Txt_LineTotalBeforeTax.TabStop = False
        Me.Txt_LineTotalBeforeTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_LineTotalBeforeTax
        '
        Me.Lbl_LineTotalBeforeTax.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalBeforeTax.AutoSize = True
        Me.Lbl_LineTotalBeforeTax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalBeforeTax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalBeforeTax.Location = New System.Drawing.Point(308, 58)
        Me.Lbl_LineTotalBeforeTax.Name = "Lbl_LineTotalBeforeTax"
        Me.Lbl_LineTotalBeforeTax.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalBeforeTax.TabIndex = 146
        Me.Lbl_LineTotalBeforeTax.Text = "TOTAL"
        Me.Lbl_LineTotalBeforeTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TaxValue
        '
        Me.Txt_TaxValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxValue.Location = New System.Drawing.Point(352, 81)
        Me.Txt_TaxValue.Name = "Txt_TaxValue"
        Me.Txt_TaxValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_TaxValue.TabIndex = 4
        Me.Txt_TaxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_LineTotal
        '
        Me.Txt_LineTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotal.Location = New System.Drawing.Point(352, 185)
        Me.Txt_LineTotal.Name = "Txt_LineTotal"
        Me.Txt_LineTotal.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotal.TabIndex = 18
        Me.Txt_LineTotal.TabStop = False
        Me.Txt_LineTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_LineTotal
        '
        Me.Lbl_LineTotal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotal.AutoSize = True
        Me.Lbl_LineTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotal.Location = New System.Drawing.Point(308, 188)
        Me.Lbl_LineTotal.Name = "Lbl_LineTotal"
        Me.Lbl_LineTotal.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotal.TabIndex = 138
        Me.Lbl_LineTotal.Text = "TOTAL"
        Me.Lbl_LineTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TaxPercent
        '
        Me.Txt_TaxPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxPercent.Location = New System.Drawing.Point(240, 81)
        Me.Txt_TaxPercent.Name = "Txt_TaxPercent"
        Me.Txt_TaxPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_TaxPercent.TabIndex = 3
        Me.Txt_TaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_DiscValue
        '
        Me.Txt_DiscValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscValue.Location = New System.Drawing.Point(352, 29)
        Me.Txt_DiscValue.Name = "Txt_DiscValue"
        Me.Txt_DiscValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_DiscValue.TabIndex = 2
        Me.Txt_DiscValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_DiscPercent
        '
        Me.Txt_DiscPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscPercent.Location = New System.Drawing.Point(240, 29)
        Me.Txt_DiscPercent.Name = "Txt_DiscPercent"
        Me.Txt_DiscPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_DiscPercent.TabIndex = 1
        Me.Txt_DiscPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Rate.Location = New System.Drawing.Point(87, 81)
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Rate.TabIndex = 4
        Me.Txt_Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rate.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_Rate.TabIndex = 127
        Me.Lbl_Rate.Text = "Disc. Rate"
        '
        'Txt_Seq
        '
        Me.Txt_Seq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Seq.Location = New System.Drawing.Point(90, 383)
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Size = New System.Drawing.Size(26, 20)
        Me.Txt_Seq.TabIndex = 122
        Me.Txt_Seq.Visible = False
        '
        'Txt_SaleTaxdId
        '
        Me.Txt_SaleTaxdId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SaleTaxdId.Location = New System.Drawing.Point(25, 383)
        Me.Txt_SaleTaxdId.Name = "Txt_SaleTaxdId"
        Me.Txt_SaleTaxdId.Size = New System.Drawing.Size(27, 20)
        Me.Txt_SaleTaxdId.TabIndex = 125
        Me.Txt_SaleTaxdId.Visible = False
        '
        'Lbl_item
        '
        Me.Lbl_item.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_item.AutoSize = True
        Me.Lbl_item.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_item.Location = New System.Drawing.Point(3, 208)
        Me.Lbl_item.Name = "Lbl_item"
        Me.Lbl_item.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_item.TabIndex = 66
        Me.Lbl_item.Text = "Item"
        '
        'TLP_Item
        '
        Me.TLP_Item.AutoSize = True
        Me.TLP_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Item.ColumnCount = 2
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_ItemHead, 1, 5)
        Me.TLP_Item.Controls.Add(Me.Lbl_Head, 0, 5)
        Me.TLP_Item.Controls.Add(Me.Lbl_TransType, 0, 0)
        Me.TLP_Item.Controls.Add(Me.Cmb_TransType, 1, 0)
        Me.TLP_Item.Controls.Add(Me.Lbl_ItemLocalId, 0, 6)
        Me.TLP_Item.Controls.Add(Me.Txt_ItemLocalId, 1, 6)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Order, 1, 3)
        Me.TLP_Item.Controls.Add(Me.Lbl_Order, 0, 3)
        Me.TLP_Item.Controls.Add(Me.Lbl_ToLocation, 0, 2)
        Me.TLP_Item.Controls.Add(Me.Lbl_FromLocation, 0, 1)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib5, 1, 14)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib4, 1, 13)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib3, 1, 12)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib2, 1, 11)
        Me.TLP_Item.Controls.Add(Me.Txt_LineRemarks, 1, 15)
        Me.TLP_Item.Controls.Add(Me.Lbl_LineRemarks, 0, 15)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Job, 1, 4)
        Me.TLP_Item.Controls.Add(Me.Lbl_Barcode, 0, 7)
        Me.TLP_Item.Controls.Add(Me.Lbl_Job, 0, 4)
        Me.TLP_Item.Controls.Add(Me.Lbl_item, 0, 8)
        Me.TLP_Item.Controls.Add(Me.Lbl_Serial, 0, 9)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib1, 0, 10)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib2, 0, 11)
        Me.TLP_Item.Controls.Add(Me.Dt_Expiry, 1, 10)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Serial, 1, 9)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib3, 0, 12)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib4, 0, 13)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib5, 0, 14)
        Me.TLP_Item.Controls.Add(Me.Txt_Barcode, 1, 7)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Item, 1, 8)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_FromLocation, 1, 1)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_ToLocation, 1, 2)
        Me.TLP_Item.Location = New System.Drawing.Point(0, 3)
        Me.TLP_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Item.Name = "TLP_Item"
        Me.TLP_Item.RowCount = 16
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TLP_Item.Size = New System.Drawing.Size(370, 436)
        Me.TLP_Item.TabIndex = 0
        '
        'SlcMultiCombo_ItemHead
        '
        Me.SlcMultiCombo_ItemHead.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemHead.Location = New System.Drawing.Point(83, 127)
        Me.SlcMultiCombo_ItemHead.MyId = ""
        Me.SlcMultiCombo_ItemHead.MyText = ""
        Me.SlcMultiCombo_ItemHead.Name = "SlcMultiCombo_ItemHead"
        Me.SlcMultiCombo_ItemHead.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemHead.TabIndex = 5
        '
        'Lbl_Head
        '
        Me.Lbl_Head.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Head.AutoSize = True
        Me.Lbl_Head.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Head.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Head.Location = New System.Drawing.Point(3, 130)
        Me.Lbl_Head.Name = "Lbl_Head"
        Me.Lbl_Head.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_Head.TabIndex = 13074
        Me.Lbl_Head.Text = "Head"
        '
        'Lbl_TransType
        '
        Me.Lbl_TransType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TransType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TransType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TransType.Name = "Lbl_TransType"
        Me.Lbl_TransType.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_TransType.TabIndex = 216
        Me.Lbl_TransType.Text = "Type"
        Me.Lbl_TransType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_TransType
        '
        Me.Cmb_TransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TransType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_TransType.FormattingEnabled = True
        Me.Cmb_TransType.Items.AddRange(New Object() {"Normal", "Return", "Exchange"})
        Me.Cmb_TransType.Location = New System.Drawing.Point(83, 3)
        Me.Cmb_TransType.Name = "Cmb_TransType"
        Me.Cmb_TransType.Size = New System.Drawing.Size(117, 21)
        Me.Cmb_TransType.TabIndex = 0
        '
        'Lbl_ItemLocalId
        '
        Me.Lbl_ItemLocalId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemLocalId.AutoSize = True
        Me.Lbl_ItemLocalId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemLocalId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemLocalId.Location = New System.Drawing.Point(3, 156)
        Me.Lbl_ItemLocalId.Name = "Lbl_ItemLocalId"
        Me.Lbl_ItemLocalId.Size = New System.Drawing.Size(71, 13)
        Me.Lbl_ItemLocalId.TabIndex = 216
        Me.Lbl_ItemLocalId.Text = "Item Local Id"
        '
        'Txt_ItemLocalId
        '
        Me.Txt_ItemLocalId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ItemLocalId.AutoSize = True
        Me.Txt_ItemLocalId.BackColor = System.Drawing.Color.Transparent
        Me.Txt_ItemLocalId.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_ItemLocalId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ItemLocalId.Location = New System.Drawing.Point(83, 156)
        Me.Txt_ItemLocalId.Name = "Txt_ItemLocalId"
        Me.Txt_ItemLocalId.Size = New System.Drawing.Size(13, 13)
        Me.Txt_ItemLocalId.TabIndex = 216
        Me.Txt_ItemLocalId.Text = "0"
        '
        'SlcMultiCombo_Order
        '
        Me.SlcMultiCombo_Order.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Order.Location = New System.Drawing.Point(83, 75)
        Me.SlcMultiCombo_Order.MyId = ""
        Me.SlcMultiCombo_Order.MyText = ""
        Me.SlcMultiCombo_Order.Name = "SlcMultiCombo_Order"
        Me.SlcMultiCombo_Order.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Order.TabIndex = 3
        '
        'Lbl_Order
        '
        Me.Lbl_Order.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Order.AutoSize = True
        Me.Lbl_Order.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Order.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Order.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_Order.Name = "Lbl_Order"
        Me.Lbl_Order.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Order.TabIndex = 216
        Me.Lbl_Order.Text = "Order"
        '
        'Lbl_ToLocation
        '
        Me.Lbl_ToLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ToLocation.AutoSize = True
        Me.Lbl_ToLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ToLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ToLocation.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_ToLocation.Name = "Lbl_ToLocation"
        Me.Lbl_ToLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_ToLocation.TabIndex = 217
        Me.Lbl_ToLocation.Text = "Location"
        '
        'Lbl_FromLocation
        '
        Me.Lbl_FromLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FromLocation.AutoSize = True
        Me.Lbl_FromLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FromLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FromLocation.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_FromLocation.Name = "Lbl_FromLocation"
        Me.Lbl_FromLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_FromLocation.TabIndex = 216
        Me.Lbl_FromLocation.Text = "Location"
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(83, 361)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib5.Sorted = True
        Me.Cmb_Attrib5.TabIndex = 13
        Me.Cmb_Attrib5.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(83, 335)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib4.Sorted = True
        Me.Cmb_Attrib4.TabIndex = 12
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(83, 309)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib3.Sorted = True
        Me.Cmb_Attrib3.TabIndex = 11
        Me.Cmb_Attrib3.Visible = False
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(83, 283)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib2.Sorted = True
        Me.Cmb_Attrib2.TabIndex = 10
        Me.Cmb_Attrib2.Visible = False
        '
        'Txt_LineRemarks
        '
        Me.Txt_LineRemarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LineRemarks.Location = New System.Drawing.Point(83, 387)
        Me.Txt_LineRemarks.Multiline = True
        Me.Txt_LineRemarks.Name = "Txt_LineRemarks"
        Me.Txt_LineRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_LineRemarks.Size = New System.Drawing.Size(277, 46)
        Me.Txt_LineRemarks.TabIndex = 14
        '
        'Lbl_LineRemarks
        '
        Me.Lbl_LineRemarks.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineRemarks.AutoSize = True
        Me.Lbl_LineRemarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LineRemarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineRemarks.Location = New System.Drawing.Point(3, 403)
        Me.Lbl_LineRemarks.Name = "Lbl_LineRemarks"
        Me.Lbl_LineRemarks.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_LineRemarks.TabIndex = 217
        Me.Lbl_LineRemarks.Text = "Remarks"
        '
        'SlcMultiCombo_Job
        '
        Me.SlcMultiCombo_Job.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Job.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Job.Location = New System.Drawing.Point(83, 101)
        Me.SlcMultiCombo_Job.MyId = ""
        Me.SlcMultiCombo_Job.MyText = ""
        Me.SlcMultiCombo_Job.Name = "SlcMultiCombo_Job"
        Me.SlcMultiCombo_Job.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Job.TabIndex = 4
        '
        'Lbl_Job
        '
        Me.Lbl_Job.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Job.AutoSize = True
        Me.Lbl_Job.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Job.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Job.Location = New System.Drawing.Point(3, 104)
        Me.Lbl_Job.Name = "Lbl_Job"
        Me.Lbl_Job.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_Job.TabIndex = 215
        Me.Lbl_Job.Text = "Job"
        '
        'SlcMultiCombo_Serial
        '
        Me.SlcMultiCombo_Serial.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Serial.Location = New System.Drawing.Point(83, 231)
        Me.SlcMultiCombo_Serial.MyId = ""
        Me.SlcMultiCombo_Serial.MyText = ""
        Me.SlcMultiCombo_Serial.Name = "SlcMultiCombo_Serial"
        Me.SlcMultiCombo_Serial.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Serial.TabIndex = 8
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(83, 205)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 7
        '
        'SlcMultiCombo_FromLocation
        '
        Me.SlcMultiCombo_FromLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FromLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FromLocation.Location = New System.Drawing.Point(83, 23)
        Me.SlcMultiCombo_FromLocation.MyId = ""
        Me.SlcMultiCombo_FromLocation.MyText = ""
        Me.SlcMultiCombo_FromLocation.Name = "SlcMultiCombo_FromLocation"
        Me.SlcMultiCombo_FromLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_FromLocation.TabIndex = 1
        '
        'SlcMultiCombo_ToLocation
        '
        Me.SlcMultiCombo_ToLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ToLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ToLocation.Location = New System.Drawing.Point(83, 49)
        Me.SlcMultiCombo_ToLocation.MyId = ""
        Me.SlcMultiCombo_ToLocation.MyText = ""
        Me.SlcMultiCombo_ToLocation.Name = "SlcMultiCombo_ToLocation"
        Me.SlcMultiCombo_ToLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ToLocation.TabIndex = 2
        '
        'TLP_QtyRate
        '
        Me.TLP_QtyRate.AutoSize = True
        Me.TLP_QtyRate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_QtyRate.ColumnCount = 3
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_QtyType, 0, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Saving, 0, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Saving, 1, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitSaving, 2, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitRateMax, 2, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_RateMax, 1, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RateMax, 0, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Rate, 0, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Rate, 1, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitRate, 2, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Qty, 0, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_CostRate, 0, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty, 1, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_Units, 2, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty2, 1, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_qty2, 0, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_MinRate, 0, 6)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_BalQty, 0, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_MinRateC, 1, 6)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitMinRateC, 2, 6)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_BalQtyC, 1, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitBalQtyC, 2, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitCostRateC, 2, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_CostRateC, 1, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_QtyType, 1, 0)
        Me.TLP_QtyRate.Location = New System.Drawing.Point(383, 42)
        Me.TLP_QtyRate.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_QtyRate.Name = "TLP_QtyRate"
        Me.TLP_QtyRate.RowCount = 9
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.Size = New System.Drawing.Size(226, 234)
        Me.TLP_QtyRate.TabIndex = 1
        '
        'Lbl_QtyType
        '
        Me.Lbl_QtyType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_QtyType.AutoSize = True
        Me.Lbl_QtyType.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_QtyType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyType.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_QtyType.Name = "Lbl_QtyType"
        Me.Lbl_QtyType.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_QtyType.TabIndex = 13074
        Me.Lbl_QtyType.Text = "Qty Type"
        '
        'Lbl_Saving
        '
        Me.Lbl_Saving.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Saving.AutoSize = True
        Me.Lbl_Saving.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Saving.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Saving.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_Saving.Name = "Lbl_Saving"
        Me.Lbl_Saving.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Saving.TabIndex = 215
        Me.Lbl_Saving.Text = "Saving"
        '
        'Txt_Saving
        '
        Me.Txt_Saving.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Saving.Location = New System.Drawing.Point(87, 133)
        Me.Txt_Saving.Name = "Txt_Saving"
        Me.Txt_Saving.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Saving.TabIndex = 8
        Me.Txt_Saving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cmb_UnitSaving
        '
        Me.Cmb_UnitSaving.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitSaving.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitSaving.FormattingEnabled = True
        Me.Cmb_UnitSaving.Location = New System.Drawing.Point(169, 133)
        Me.Cmb_UnitSaving.Name = "Cmb_UnitSaving"
        Me.Cmb_UnitSaving.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_UnitSaving.TabIndex = 9
        '
        'Cmb_UnitRateMax
        '
        Me.Cmb_UnitRateMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitRateMax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitRateMax.FormattingEnabled = True
        Me.Cmb_UnitRateMax.Location = New System.Drawing.Point(169, 107)
        Me.Cmb_UnitRateMax.Name = "Cmb_UnitRateMax"
        Me.Cmb_UnitRateMax.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_UnitRateMax.TabIndex = 7
        '
        'Txt_RateMax
        '
        Me.Txt_RateMax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RateMax.Location = New System.Drawing.Point(87, 107)
        Me.Txt_RateMax.Name = "Txt_RateMax"
        Me.Txt_RateMax.Size = New System.Drawing.Size(76, 22)
        Me.Txt_RateMax.TabIndex = 6
        Me.Txt_RateMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_RateMax
        '
        Me.Lbl_RateMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RateMax.AutoSize = True
        Me.Lbl_RateMax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RateMax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RateMax.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_RateMax.Name = "Lbl_RateMax"
        Me.Lbl_RateMax.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_RateMax.TabIndex = 215
        Me.Lbl_RateMax.Text = "M.R.P"
        '
        'Lbl_CostRate
        '
        Me.Lbl_CostRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CostRate.AutoSize = True
        Me.Lbl_CostRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_CostRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CostRate.Location = New System.Drawing.Point(3, 214)
        Me.Lbl_CostRate.Name = "Lbl_CostRate"
        Me.Lbl_CostRate.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_CostRate.TabIndex = 220
        Me.Lbl_CostRate.Text = "Cost Rate"
        '
        'Txt_Qty2
        '
        Me.Txt_Qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty2.Location = New System.Drawing.Point(87, 29)
        Me.Txt_Qty2.Name = "Txt_Qty2"
        Me.Txt_Qty2.Size = New System.Drawing.Size(52, 22)
        Me.Txt_Qty2.TabIndex = 1
        Me.Txt_Qty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_qty2
        '
        Me.Lbl_qty2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_qty2.AutoSize = True
        Me.Lbl_qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_qty2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_qty2.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_qty2.Name = "Lbl_qty2"
        Me.Lbl_qty2.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_qty2.TabIndex = 217
        Me.Lbl_qty2.Text = "Qty2"
        '
        'Lbl_MinRate
        '
        Me.Lbl_MinRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MinRate.AutoSize = True
        Me.Lbl_MinRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_MinRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MinRate.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_MinRate.Name = "Lbl_MinRate"
        Me.Lbl_MinRate.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_MinRate.TabIndex = 218
        Me.Lbl_MinRate.Text = "Min.Sell Rate"
        '
        'Lbl_BalQty
        '
        Me.Lbl_BalQty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BalQty.AutoSize = True
        Me.Lbl_BalQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_BalQty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BalQty.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_BalQty.Name = "Lbl_BalQty"
        Me.Lbl_BalQty.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_BalQty.TabIndex = 219
        Me.Lbl_BalQty.Text = "Bal.Qty"
        '
        'Txt_MinRateC
        '
        Me.Txt_MinRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinRateC.BackColor = System.Drawing.Color.White
        Me.Txt_MinRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_MinRateC.Location = New System.Drawing.Point(87, 162)
        Me.Txt_MinRateC.Name = "Txt_MinRateC"
        Me.Txt_MinRateC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_MinRateC.TabIndex = 223
        Me.Txt_MinRateC.Text = "0"
        Me.Txt_MinRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_UnitMinRateC
        '
        Me.Cmb_UnitMinRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_UnitMinRateC.BackColor = System.Drawing.Color.White
        Me.Cmb_UnitMinRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitMinRateC.Location = New System.Drawing.Point(169, 162)
        Me.Cmb_UnitMinRateC.Name = "Cmb_UnitMinRateC"
        Me.Cmb_UnitMinRateC.Size = New System.Drawing.Size(44, 13)
        Me.Cmb_UnitMinRateC.TabIndex = 226
        Me.Cmb_UnitMinRateC.Text = "0"
        Me.Cmb_UnitMinRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_BalQtyC
        '
        Me.Txt_BalQtyC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_BalQtyC.BackColor = System.Drawing.Color.White
        Me.Txt_BalQtyC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_BalQtyC.Location = New System.Drawing.Point(87, 188)
        Me.Txt_BalQtyC.Name = "Txt_BalQtyC"
        Me.Txt_BalQtyC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_BalQtyC.TabIndex = 222
        Me.Txt_BalQtyC.Text = "0"
        Me.Txt_BalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_UnitBalQtyC
        '
        Me.Cmb_UnitBalQtyC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_UnitBalQtyC.BackColor = System.Drawing.Color.White
        Me.Cmb_UnitBalQtyC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitBalQtyC.Location = New System.Drawing.Point(169, 188)
        Me.Cmb_UnitBalQtyC.Name = "Cmb_UnitBalQtyC"
        Me.Cmb_UnitBalQtyC.Size = New System.Drawing.Size(44, 13)
        Me.Cmb_UnitBalQtyC.TabIndex = 221
        Me.Cmb_UnitBalQtyC.Text = "0"
        Me.Cmb_UnitBalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_UnitCostRateC
        '
        Me.Cmb_UnitCostRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_UnitCostRateC.BackColor = System.Drawing.Color.White
        Me.Cmb_UnitCostRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitCostRateC.Location = New System.Drawing.Point(169, 214)
        Me.Cmb_UnitCostRateC.Name = "Cmb_UnitCostRateC"
        Me.Cmb_UnitCostRateC.Size = New System.Drawing.Size(44, 13)
        Me.Cmb_UnitCostRateC.TabIndex = 236
        Me.Cmb_UnitCostRateC.Text = "0"
        Me.Cmb_UnitCostRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_CostRateC
        '
        Me.Txt_CostRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostRateC.BackColor = System.Drawing.Color.White
        Me.Txt_CostRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CostRateC.Location = New System.Drawing.Point(87, 214)
        Me.Txt_CostRateC.Name = "Txt_CostRateC"
        Me.Txt_CostRateC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_CostRateC.TabIndex = 237
        Me.Txt_CostRateC.Text = "0"
        Me.Txt_CostRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_QtyType
        '
        Me.Cmb_QtyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_QtyType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_QtyType.FormattingEnabled = True
        Me.Cmb_QtyType.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_QtyType.Location = New System.Drawing.Point(87, 3)
        Me.Cmb_QtyType.Name = "Cmb_QtyType"
        Me.Cmb_QtyType.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_QtyType.TabIndex = 0
        '
        'Lbl_Tax2Percent
        '
        Me.Lbl_Tax2Percent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Tax2Percent.AutoSize = True
        Me.Lbl_Tax2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Tax2Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax2Percent.Location = New System.Drawing.Point(140, 110)
        Me.Lbl_Tax2Percent.Name = "Lbl_Tax2Percent"
        Me.Lbl_Tax2Percent.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_Tax2Percent.TabIndex = 218
        Me.Lbl_Tax2Percent.Text = "Add: Tax(2) %"
        '
        'Txt_Tax2Percent
        '
        Me.Txt_Tax2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Tax2Percent.Location = New System.Drawing.Point(240, 107)
        Me.Txt_Tax2Percent.Name = "Txt_Tax2Percent"
        Me.Txt_Tax2Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Tax2Percent.TabIndex = 5
        Me.Txt_Tax2Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Tax2Value
        '
        Me.Lbl_Tax2Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Tax2Value.AutoSize = True
        Me.Lbl_Tax2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Tax2Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax2Value.Location = New System.Drawing.Point(311, 110)
        Me.Lbl_Tax2Value.Name = "Lbl_Tax2Value"
        Me.Lbl_Tax2Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Tax2Value.TabIndex = 220
        Me.Lbl_Tax2Value.Text = "Value"
        '
        'Txt_Tax2Value
        '
        Me.Txt_Tax2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Tax2Value.Location = New System.Drawing.Point(352, 107)
        Me.Txt_Tax2Value.Name = "Txt_Tax2Value"
        Me.Txt_Tax2Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Tax2Value.TabIndex = 6
        Me.Txt_Tax2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cancel.ForeColor = System.Drawing.Color.White
        Me.Cancel.Location = New System.Drawing.Point(188, 0)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 28)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "&Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Save
        '
        Me.Cmd_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Save.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Save.ForeColor = System.Drawing.Color.White
        Me.Cmd_Save.Location = New System.Drawing.Point(0, 0)
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(94, 28)
        Me.Cmd_Save.TabIndex = 2
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Save.UseVisualStyleBackColor = False
        '
        'Cmd_SaveNew
        '
        Me.Cmd_SaveNew.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_SaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SaveNew.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_SaveNew.ForeColor = System.Drawing.Color.White
        Me.Cmd_SaveNew.Location = New System.Drawing.Point(94, 0)
        Me.Cmd_SaveNew.Name = "Cmd_SaveNew"
        Me.Cmd_SaveNew.Size = New System.Drawing.Size(94, 28)
        Me.Cmd_SaveNew.TabIndex = 3
        Me.Cmd_SaveNew.Text = "Save && &New"
        Me.Cmd_SaveNew.UseVisualStyleBackColor = False
        '
        'Lbl_Id
        '
        Me.Lbl_Id.AutoSize = True
        Me.Lbl_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Id.Location = New System.Drawing.Point(122, 386)
        Me.Lbl_Id.Name = "Lbl_Id"
        Me.Lbl_Id.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Id.TabIndex = 212
        Me.Lbl_Id.Text = "Lbl_Id"
        Me.Lbl_Id.Visible = False
        '
        'Panel_SaveCancel
        '
        Me.Panel_SaveCancel.AutoSize = True
        Me.Panel_SaveCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_Save)
        Me.Panel_SaveCancel.Controls.Add(Me.Cancel)
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_SaveNew)
        Me.Panel_SaveCancel.Location = New System.Drawing.Point(606, 5)
        Me.Panel_SaveCancel.Name = "Panel_SaveCancel"
        Me.Panel_SaveCancel.Size = New System.Drawing.Size(285, 31)
        Me.Panel_SaveCancel.TabIndex = 3
        '
        'Grd_RecentTransactions
        '
        Me.Grd_RecentTransactions.AllowUserToAddRows = False
        Me.Grd_RecentTransactions.AllowUserToDeleteRows = False
        Me.Grd_RecentTransactions.AllowUserToResizeColumns = False
        Me.Grd_RecentTransactions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Grd_RecentTransactions.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_RecentTransactions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RecentTransactions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_RecentTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_RecentTransactions.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_RecentTransactions.GridColor = System.Drawing.Color.White
        Me.Grd_RecentTransactions.Location = New System.Drawing.Point(-175, 693)
        Me.Grd_RecentTransactions.MultiSelect = False
        Me.Grd_RecentTransactions.Name = "Grd_RecentTransactions"
        Me.Grd_RecentTransactions.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RecentTransactions.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_RecentTransactions.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_RecentTransactions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_RecentTransactions.ShowCellErrors = False
        Me.Grd_RecentTransactions.ShowEditingIcon = False
        Me.Grd_RecentTransactions.ShowRowErrors = False
        Me.Grd_RecentTransactions.Size = New System.Drawing.Size(784, 153)
        Me.Grd_RecentTransactions.TabIndex = 213
        Me.Grd_RecentTransactions.Visible = False
        '
        'Tlp_Totals
        '
        Me.Tlp_Totals.AutoSize = True
        Me.Tlp_Totals.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Totals.ColumnCount = 7
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.Tlp_Totals.Controls.Add(Me.Txt_Wht1Value, 6, 6)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Wht1Value, 5, 6)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Wht1Percent, 4, 6)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Wht1Percent, 2, 6)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TradeOffer, 2, 0)
        Me.Tlp_Totals.Controls.Add(Me.lbl_LineTotalBeforeDiscount, 5, 0)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalBeforeDiscount, 6, 0)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxPercent, 4, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscValue, 6, 1)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxValue, 5, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxValue, 6, 3)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalBeforeTax, 5, 2)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalBeforeTax, 6, 2)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_DiscValue, 5, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Tax2Value, 6, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Tax2Value, 5, 4)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Tax2Percent, 4, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Tax2Percent, 2, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TradeOffer, 0, 0)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotal, 6, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalBeforeWht, 6, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotal, 5, 7)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalBeforeWht, 5, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxPercent, 2, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscPercent, 4, 1)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_DiscPercent, 0, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscOnRate, 2, 1)
        Me.Tlp_Totals.Controls.Add(Me.Label1, 3, 1)
        Me.Tlp_Totals.Controls.Add(Me.Label2, 1, 1)
        Me.Tlp_Totals.Location = New System.Drawing.Point(383, 268)
        Me.Tlp_Totals.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Totals.Name = "Tlp_Totals"
        Me.Tlp_Totals.RowCount = 8
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.Size = New System.Drawing.Size(479, 208)
        Me.Tlp_Totals.TabIndex = 2
        '
        'Txt_Wht1Value
        '
        Me.Txt_Wht1Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Wht1Value.Location = New System.Drawing.Point(352, 159)
        Me.Txt_Wht1Value.Name = "Txt_Wht1Value"
        Me.Txt_Wht1Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Wht1Value.TabIndex = 8
        Me.Txt_Wht1Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Wht1Value
        '
        Me.Lbl_Wht1Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Wht1Value.AutoSize = True
        Me.Lbl_Wht1Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Wht1Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Wht1Value.Location = New System.Drawing.Point(311, 162)
        Me.Lbl_Wht1Value.Name = "Lbl_Wht1Value"
        Me.Lbl_Wht1Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Wht1Value.TabIndex = 221
        Me.Lbl_Wht1Value.Text = "Value"
        '
        'Txt_Wht1Percent
        '
        Me.Txt_Wht1Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Wht1Percent.Location = New System.Drawing.Point(240, 159)
        Me.Txt_Wht1Percent.Name = "Txt_Wht1Percent"
        Me.Txt_Wht1Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Wht1Percent.TabIndex = 7
        Me.Txt_Wht1Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Wht1Percent
        '
        Me.Lbl_Wht1Percent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Wht1Percent.AutoSize = True
        Me.Lbl_Wht1Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Wht1Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Wht1Percent.Location = New System.Drawing.Point(140, 156)
        Me.Lbl_Wht1Percent.Name = "Lbl_Wht1Percent"
        Me.Lbl_Wht1Percent.Size = New System.Drawing.Size(74, 26)
        Me.Lbl_Wht1Percent.TabIndex = 219
        Me.Lbl_Wht1Percent.Text = "Add: Tax U/S 236-D %"
        '
        'Txt_LineTotalBeforeWht
        '
        Me.Txt_LineTotalBeforeWht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalBeforeWht.Location = New System.Drawing.Point(352, 133)
        Me.Txt_LineTotalBeforeWht.Name = "Txt_LineTotalBeforeWht"
        Me.Txt_LineTotalBeforeWht.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalBeforeWht.TabIndex = 216
        Me.Txt_LineTotalBeforeWht.TabStop = False
        Me.Txt_LineTotalBeforeWht.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_LineTotalBeforeWht
        '
        Me.Lbl_LineTotalBeforeWht.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalBeforeWht.AutoSize = True
        Me.Lbl_LineTotalBeforeWht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalBeforeWht.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalBeforeWht.Location = New System.Drawing.Point(308, 136)
        Me.Lbl_LineTotalBeforeWht.Name = "Lbl_LineTotalBeforeWht"
        Me.Lbl_LineTotalBeforeWht.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalBeforeWht.TabIndex = 216
        Me.Lbl_LineTotalBeforeWht.Text = "TOTAL"
        Me.Lbl_LineTotalBeforeWht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_DiscOnRate
        '
        Me.Txt_DiscOnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscOnRate.Location = New System.Drawing.Point(133, 29)
        Me.Txt_DiscOnRate.Name = "Txt_DiscOnRate"
        Me.Txt_DiscOnRate.Size = New System.Drawing.Size(74, 22)
        Me.Txt_DiscOnRate.TabIndex = 0
        Me.Txt_DiscOnRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(220, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "%"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(90, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Per Pc"
        '
        'Tlp_PackingWeight
        '
        Me.Tlp_PackingWeight.AutoSize = True
        Me.Tlp_PackingWeight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PackingWeight.ColumnCount = 3
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_PackingWeight.Controls.Add(Me.Lbl_Weight, 0, 0)
        Me.Tlp_PackingWeight.Controls.Add(Me.Txt_Weight, 1, 0)
        Me.Tlp_PackingWeight.Location = New System.Drawing.Point(383, 2)
        Me.Tlp_PackingWeight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PackingWeight.Name = "Tlp_PackingWeight"
        Me.Tlp_PackingWeight.RowCount = 1
        Me.Tlp_PackingWeight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PackingWeight.Size = New System.Drawing.Size(181, 26)
        Me.Tlp_PackingWeight.TabIndex = 215
        '
        'Cmd_ResizePanelPicsD
        '
        Me.Cmd_ResizePanelPicsD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizePanelPicsD.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizePanelPicsD.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizePanelPicsD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizePanelPicsD.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizePanelPicsD.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizePanelPicsD.Location = New System.Drawing.Point(904, 37)
        Me.Cmd_ResizePanelPicsD.Name = "Cmd_ResizePanelPicsD"
        Me.Cmd_ResizePanelPicsD.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizePanelPicsD.TabIndex = 13073
        Me.Cmd_ResizePanelPicsD.UseVisualStyleBackColor = False
        '
        'Cmd_MovePanelPicsD
        '
        Me.Cmd_MovePanelPicsD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MovePanelPicsD.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MovePanelPicsD.FlatAppearance.BorderSize = 0
        Me.Cmd_MovePanelPicsD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MovePanelPicsD.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MovePanelPicsD.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MovePanelPicsD.Location = New System.Drawing.Point(886, 37)
        Me.Cmd_MovePanelPicsD.Name = "Cmd_MovePanelPicsD"
        Me.Cmd_MovePanelPicsD.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MovePanelPicsD.TabIndex = 13072
        Me.Cmd_MovePanelPicsD.UseVisualStyleBackColor = False
        '
        'Panel_PicsD
        '
        Me.Panel_PicsD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_PicsD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_PicsD.Controls.Add(Me.Flp_PicsD)
        Me.Panel_PicsD.Controls.Add(Me.trackBarSize)
        Me.Panel_PicsD.Controls.Add(Me.Tb_PicsD)
        Me.Panel_PicsD.Location = New System.Drawing.Point(883, 53)
        Me.Panel_PicsD.Name = "Panel_PicsD"
        Me.Panel_PicsD.Size = New System.Drawing.Size(301, 427)
        Me.Panel_PicsD.TabIndex = 13071
        '
        'Flp_PicsD
        '
        Me.Flp_PicsD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_PicsD.AutoScroll = True
        Me.Flp_PicsD.Location = New System.Drawing.Point(4, 33)
        Me.Flp_PicsD.Name = "Flp_PicsD"
        Me.Flp_PicsD.Size = New System.Drawing.Size(291, 387)
        Me.Flp_PicsD.TabIndex = 36
        '
        'trackBarSize
        '
        Me.trackBarSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trackBarSize.AutoSize = False
        Me.trackBarSize.LargeChange = 30
        Me.trackBarSize.Location = New System.Drawing.Point(172, 3)
        Me.trackBarSize.Maximum = 100
        Me.trackBarSize.Minimum = 1
        Me.trackBarSize.Name = "trackBarSize"
        Me.trackBarSize.Size = New System.Drawing.Size(124, 23)
        Me.trackBarSize.SmallChange = 10
        Me.trackBarSize.TabIndex = 35
        Me.trackBarSize.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trackBarSize.Value = 20
        '
        'Tb_PicsD
        '
        Me.Tb_PicsD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_PicsD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_PicsD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ScanPicD, Me.Tb_RemovePicD})
        Me.Tb_PicsD.Location = New System.Drawing.Point(5, 0)
        Me.Tb_PicsD.Name = "Tb_PicsD"
        Me.Tb_PicsD.Size = New System.Drawing.Size(171, 25)
        Me.Tb_PicsD.TabIndex = 34
        Me.Tb_PicsD.Text = "ToolStrip1"
        '
        'Tb_ScanPicD
        '
        Me.Tb_ScanPicD.BackColor = System.Drawing.Color.Yellow
        Me.Tb_ScanPicD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ScanPicD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Tb_ScanPicD.ForeColor = System.Drawing.Color.Maroon
        Me.Tb_ScanPicD.Image = CType(resources.GetObject("Tb_ScanPicD.Image"), System.Drawing.Image)
        Me.Tb_ScanPicD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ScanPicD.Name = "Tb_ScanPicD"
        Me.Tb_ScanPicD.Size = New System.Drawing.Size(78, 22)
        Me.Tb_ScanPicD.Text = "Scan &Image"
        '
        'Tb_RemovePicD
        '
        Me.Tb_RemovePicD.BackColor = System.Drawing.Color.Crimson
        Me.Tb_RemovePicD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_RemovePicD.ForeColor = System.Drawing.Color.LavenderBlush
        Me.Tb_RemovePicD.Image = CType(resources.GetObject("Tb_RemovePicD.Image"), System.Drawing.Image)
        Me.Tb_RemovePicD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_RemovePicD.Name = "Tb_RemovePicD"
        Me.Tb_RemovePicD.Size = New System.Drawing.Size(90, 22)
        Me.Tb_RemovePicD.Text = "R&emove Image"
        '
        'Frm_SaleTaxInvoiceAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(1190, 487)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cmd_ResizePanelPicsD)
        Me.Controls.Add(Me.Cmd_MovePanelPicsD)
        Me.Controls.Add(Me.Panel_PicsD)
        Me.Controls.Add(Me.Tlp_PackingWeight)
        Me.Controls.Add(Me.Tlp_Totals)
        Me.Controls.Add(Me.Panel_SaveCancel)
        Me.Controls.Add(Me.TLP_Item)
        Me.Controls.Add(Me.TLP_QtyRate)
        Me.Controls.Add(Me.Txt_DcdId)
        Me.Controls.Add(Me.Txt_SaleTaxdId)
        Me.Controls.Add(Me.Txt_Seq)
        Me.Controls.Add(Me.Grd_RecentTransactions)
        Me.Controls.Add(Me.Lbl_Id)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoiceAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_SaleTaxInvoiceAddEdit"
        Me.TLP_Item.ResumeLayout(False)
        Me.TLP_Item.PerformLayout()
        Me.TLP_QtyRate.ResumeLayout(False)
        Me.TLP_QtyRate.PerformLayout()
        Me.Panel_SaveCancel.ResumeLayout(False)
        CType(Me.Grd_RecentTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Totals.ResumeLayout(False)
        Me.Tlp_Totals.PerformLayout()
        Me.Tlp_PackingWeight.ResumeLayout(False)
        Me.Tlp_PackingWeight.PerformLayout()
        Me.Panel_PicsD.ResumeLayout(False)
        Me.Panel_PicsD.PerformLayout()
        CType(Me.trackBarSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_PicsD.ResumeLayout(False)
        Me.Tb_PicsD.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
