Partial Class Frm_SaleTaxInvoiceAddEdit3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoiceAddEdit3))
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
        Me.Txt_LineTotalAfterTradeOffer = New System.Windows.Forms.TextBox()
        Me.lbl_LineTotalBeforeDiscount = New System.Windows.Forms.Label()
        Me.Lbl_TradeOffer = New System.Windows.Forms.Label()
        Me.Cmb_Units = New System.Windows.Forms.ComboBox()
        Me.Txt_LineTotalAfterDiscount = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalBeforeTax = New System.Windows.Forms.Label()
        Me.Txt_TaxValue = New System.Windows.Forms.TextBox()
        Me.Txt_LineTotalAfterWHT = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalAfterWHT = New System.Windows.Forms.Label()
        Me.Txt_TaxPercent = New System.Windows.Forms.TextBox()
        Me.Txt_DiscValue = New System.Windows.Forms.TextBox()
        Me.Txt_DiscPercent = New System.Windows.Forms.TextBox()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Txt_SaleTaxdId = New System.Windows.Forms.TextBox()
        Me.Lbl_item = New System.Windows.Forms.Label()
        Me.TLP_Item = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_LineRemarks2 = New System.Windows.Forms.Label()
        Me.Txt_LineRemarks2 = New System.Windows.Forms.TextBox()
        Me.Txt_GroupTag = New System.Windows.Forms.TextBox()
        Me.Lbl_GroupTag = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ItemHead = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_ItemHead = New System.Windows.Forms.Label()
        Me.Lbl_QtyIMEI = New System.Windows.Forms.Label()
        Me.Cmb_QtyIMEI = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ItemCategories = New slcMultiCombo.slcMultiCombo()
        Me.Txt_CategoryItemId = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Contract = New slcMultiCombo.slcMultiCombo()
        Me.Txt_Serial2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Serial2 = New System.Windows.Forms.Label()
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
        Me.Txt_Qty3 = New System.Windows.Forms.TextBox()
        Me.Lbl_qty3 = New System.Windows.Forms.Label()
        Me.Cmb_UnitRate = New System.Windows.Forms.ComboBox()
        Me.Lbl_QtyType = New System.Windows.Forms.Label()
        Me.Lbl_Saving = New System.Windows.Forms.Label()
        Me.Txt_Saving = New System.Windows.Forms.TextBox()
        Me.Txt_RateMax = New System.Windows.Forms.TextBox()
        Me.Lbl_RateMax = New System.Windows.Forms.Label()
        Me.Lbl_CostRate = New System.Windows.Forms.Label()
        Me.Txt_Qty2 = New System.Windows.Forms.TextBox()
        Me.Lbl_qty2 = New System.Windows.Forms.Label()
        Me.Lbl_MinRate = New System.Windows.Forms.Label()
        Me.Lbl_BalQty = New System.Windows.Forms.Label()
        Me.Txt_MinRateC = New System.Windows.Forms.Label()
        Me.Txt_BalQtyC = New System.Windows.Forms.Label()
        Me.Txt_CostRateC = New System.Windows.Forms.Label()
        Me.Cmb_QtyType = New System.Windows.Forms.ComboBox()
        Me.Lbl_Carry = New System.Windows.Forms.Label()
        Me.Txt_Carry = New System.Windows.Forms.TextBox()
        Me.Cmb_UnitCarry = New System.Windows.Forms.ComboBox()
        Me.Txt_Zakat = New System.Windows.Forms.TextBox()
        Me.Cmb_UnitZakat = New System.Windows.Forms.ComboBox()
        Me.Lbl_Zakat = New System.Windows.Forms.Label()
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
        Me.Txt_Disc2Value = New System.Windows.Forms.TextBox()
        Me.Lbl_Disc2Value = New System.Windows.Forms.Label()
        Me.Txt_Disc2Percent = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_Disc2OnRate = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Lbl_Shipment = New System.Windows.Forms.Label()
        Me.Txt_LineTotalAfterIbft = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalAfterIbft = New System.Windows.Forms.Label()
        Me.Txt_IbftValue = New System.Windows.Forms.TextBox()
        Me.Lbl_IbftValue = New System.Windows.Forms.Label()
        Me.Txt_IbftPercent = New System.Windows.Forms.TextBox()
        Me.Lbl_IbftPercent = New System.Windows.Forms.Label()
        Me.Txt_LineTotalAfterGstOnShipment = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalAfterGstOnShipment = New System.Windows.Forms.Label()
        Me.Txt_GstOnShipmentValue = New System.Windows.Forms.TextBox()
        Me.Lbl_GstOnShipmentValue = New System.Windows.Forms.Label()
        Me.Txt_GstOnShipmentPercent = New System.Windows.Forms.TextBox()
        Me.Lbl_GstOnShipmentPercent = New System.Windows.Forms.Label()
        Me.Txt_LineTotalAfterComm = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalAfterComm = New System.Windows.Forms.Label()
        Me.Txt_CommValue = New System.Windows.Forms.TextBox()
        Me.Lbl_CommValue = New System.Windows.Forms.Label()
        Me.Txt_CommPercent = New System.Windows.Forms.TextBox()
        Me.Lbl_Commission = New System.Windows.Forms.Label()
        Me.Lbl_Disc2Percent = New System.Windows.Forms.Label()
        Me.Lbl_TaxByCount = New System.Windows.Forms.Label()
        Me.Lbl_TaxByWeight = New System.Windows.Forms.Label()
        Me.Lbl_TaxByCountValue = New System.Windows.Forms.Label()
        Me.Txt_TaxByCountValue = New System.Windows.Forms.TextBox()
        Me.Txt_TaxByWeightValue = New System.Windows.Forms.TextBox()
        Me.Txt_TaxByCountMultiplier = New System.Windows.Forms.TextBox()
        Me.Txt_TaxByWeightMultiplier = New System.Windows.Forms.TextBox()
        Me.Txt_LineTotal = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotal = New System.Windows.Forms.Label()
        Me.Txt_LineTotalAfterSoleDisc = New System.Windows.Forms.TextBox()
        Me.Txt_LineTotalAfterDistDisc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_SoleDisc = New System.Windows.Forms.TextBox()
        Me.Txt_DistDisc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Wht1Value = New System.Windows.Forms.TextBox()
        Me.Lbl_Wht1Value = New System.Windows.Forms.Label()
        Me.Txt_Wht1Percent = New System.Windows.Forms.TextBox()
        Me.Lbl_Wht1Percent = New System.Windows.Forms.Label()
        Me.Txt_LineTotalAfterTax = New System.Windows.Forms.TextBox()
        Me.Lbl_LineTotalBeforeWht = New System.Windows.Forms.Label()
        Me.Txt_DiscOnRate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_TaxByWeightValue = New System.Windows.Forms.Label()
        Me.Txt_Shipment = New System.Windows.Forms.TextBox()
        Me.Tlp_PackingWeight = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel_Serial = New System.Windows.Forms.Panel()
        Me.Tb_Serial = New System.Windows.Forms.ToolStrip()
        Me.Tb_SerialAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SerialDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SerialEdit = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Serial = New System.Windows.Forms.DataGridView()
        Me.Lbl_HeadingSerial = New System.Windows.Forms.Label()
        Me.TLP_Item.SuspendLayout()
        Me.TLP_QtyRate.SuspendLayout()
        Me.Panel_SaveCancel.SuspendLayout()
        CType(Me.Grd_RecentTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Totals.SuspendLayout()
        Me.Tlp_PackingWeight.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel_Serial.SuspendLayout()
        Me.Tb_Serial.SuspendLayout()
        CType(Me.Grd_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Txt_Barcode
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(83, 355)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 12
        'Lbl_Barcode
        Me.Lbl_Barcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Barcode.AutoSize = True
        Me.Lbl_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Barcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Barcode.Location = New System.Drawing.Point(3, 358)
        Me.Lbl_Barcode.Name = "Lbl_Barcode"
        Me.Lbl_Barcode.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Barcode.TabIndex = 117
        Me.Lbl_Barcode.Text = "Barcode"
        'Txt_Qty
        Me.Txt_Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty.Location = New System.Drawing.Point(87, 81)
        Me.Txt_Qty.Name = "Txt_Qty"
        Me.Txt_Qty.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Qty.TabIndex = 3
        Me.Txt_Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_Qty
        Me.Lbl_Qty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Qty.AutoSize = True
        Me.Lbl_Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Qty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Qty.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_Qty.Name = "Lbl_Qty"
        Me.Lbl_Qty.Size = New System.Drawing.Size(27, 13)
        Me.Lbl_Qty.TabIndex = 114
        Me.Lbl_Qty.Text = "Qty."
        'Dt_Expiry
        Me.Dt_Expiry.CustomFormat = "MMM dd, yyyy"
        Me.Dt_Expiry.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Expiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Expiry.Location = New System.Drawing.Point(83, 433)
        Me.Dt_Expiry.Name = "Dt_Expiry"
        Me.Dt_Expiry.Size = New System.Drawing.Size(138, 22)
        Me.Dt_Expiry.TabIndex = 15
        'Lbl_Attrib5
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(3, 540)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib5.TabIndex = 174
        Me.Lbl_Attrib5.Text = "Attribs"
        'Lbl_Attrib4
        Me.Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(3, 514)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib4.TabIndex = 173
        Me.Lbl_Attrib4.Text = "Attribs"
        'Lbl_Attrib3
        Me.Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(3, 488)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib3.TabIndex = 172
        Me.Lbl_Attrib3.Text = "Attribs"
        'Lbl_Attrib2
        Me.Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 462)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib2.TabIndex = 171
        Me.Lbl_Attrib2.Text = "Attribs"
        'Lbl_Attrib1
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 436)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Attrib1.TabIndex = 166
        Me.Lbl_Attrib1.Text = "Expiry"
        'Lbl_Serial
        Me.Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 410)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial.TabIndex = 164
        Me.Lbl_Serial.Text = "Serial"
        'Txt_Weight
        Me.Txt_Weight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Weight.BackColor = System.Drawing.Color.White
        Me.Txt_Weight.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Weight.Location = New System.Drawing.Point(84, 6)
        Me.Txt_Weight.Name = "Txt_Weight"
        Me.Txt_Weight.Size = New System.Drawing.Size(44, 13)
        Me.Txt_Weight.TabIndex = 162
        Me.Txt_Weight.Text = "0"
        Me.Txt_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Lbl_Weight
        Me.Lbl_Weight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Weight.AutoSize = True
        Me.Lbl_Weight.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Weight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Weight.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Weight.Name = "Lbl_Weight"
        Me.Lbl_Weight.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Weight.TabIndex = 161
        Me.Lbl_Weight.Text = "Weight"
        'Txt_DcdId
        Me.Txt_DcdId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DcdId.Location = New System.Drawing.Point(58, 383)
        Me.Txt_DcdId.Name = "Txt_DcdId"
        Me.Txt_DcdId.Size = New System.Drawing.Size(26, 20)
        Me.Txt_DcdId.TabIndex = 160
        Me.Txt_DcdId.Visible = False
        'Txt_TradeOffer
        Me.Txt_TradeOffer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TradeOffer.Location = New System.Drawing.Point(133, 29)
        Me.Txt_TradeOffer.Name = "Txt_TradeOffer"
        Me.Txt_TradeOffer.Size = New System.Drawing.Size(74, 22)
        Me.Txt_TradeOffer.TabIndex = 0
        Me.Txt_TradeOffer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_TaxValue
        Me.Lbl_TaxValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxValue.AutoSize = True
        Me.Lbl_TaxValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxValue.Location = New System.Drawing.Point(329, 188)
        Me.Lbl_TaxValue.Name = "Lbl_TaxValue"
        Me.Lbl_TaxValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_TaxValue.TabIndex = 159
        Me.Lbl_TaxValue.Text = "Value"
        'Lbl_TaxPercent
        Me.Lbl_TaxPercent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxPercent.AutoSize = True
        Me.Lbl_TaxPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxPercent.Location = New System.Drawing.Point(158, 188)
        Me.Lbl_TaxPercent.Name = "Lbl_TaxPercent"
        Me.Lbl_TaxPercent.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_TaxPercent.TabIndex = 158
        Me.Lbl_TaxPercent.Text = "Add: Tax(1) %"
        'Lbl_DiscValue
        Me.Lbl_DiscValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_DiscValue.AutoSize = True
        Me.Lbl_DiscValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_DiscValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscValue.Location = New System.Drawing.Point(329, 110)
        Me.Lbl_DiscValue.Name = "Lbl_DiscValue"
        Me.Lbl_DiscValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_DiscValue.TabIndex = 157
        Me.Lbl_DiscValue.Text = "Value"
        'Lbl_DiscPercent
        Me.Lbl_DiscPercent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DiscPercent.AutoSize = True
        Me.Lbl_DiscPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_DiscPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscPercent.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_DiscPercent.Name = "Lbl_DiscPercent"
        Me.Lbl_DiscPercent.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_DiscPercent.TabIndex = 156
        Me.Lbl_DiscPercent.Text = "Less: Disc."
        Me.Lbl_DiscPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_LineTotalAfterTradeOffer
        Me.Txt_LineTotalAfterTradeOffer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterTradeOffer.Location = New System.Drawing.Point(370, 29)
        Me.Txt_LineTotalAfterTradeOffer.Name = "Txt_LineTotalAfterTradeOffer"
        Me.Txt_LineTotalAfterTradeOffer.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterTradeOffer.TabIndex = 154
        Me.Txt_LineTotalAfterTradeOffer.TabStop = False
        Me.Txt_LineTotalAfterTradeOffer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lbl_LineTotalBeforeDiscount
        Me.lbl_LineTotalBeforeDiscount.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_LineTotalBeforeDiscount.AutoSize = True
        Me.lbl_LineTotalBeforeDiscount.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_LineTotalBeforeDiscount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_LineTotalBeforeDiscount.Location = New System.Drawing.Point(326, 32)
        Me.lbl_LineTotalBeforeDiscount.Name = "lbl_LineTotalBeforeDiscount"
        Me.lbl_LineTotalBeforeDiscount.Size = New System.Drawing.Size(38, 13)
        Me.lbl_LineTotalBeforeDiscount.TabIndex = 155
        Me.lbl_LineTotalBeforeDiscount.Text = "TOTAL"
        Me.lbl_LineTotalBeforeDiscount.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Lbl_TradeOffer
        Me.Lbl_TradeOffer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TradeOffer.AutoSize = True
        Me.Lbl_TradeOffer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TradeOffer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TradeOffer.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_TradeOffer.Name = "Lbl_TradeOffer"
        Me.Lbl_TradeOffer.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_TradeOffer.TabIndex = 151
        Me.Lbl_TradeOffer.Text = "Trade Offer"
        'Cmb_Units
        Me.Cmb_Units.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Units.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Units.FormattingEnabled = True
        Me.Cmb_Units.Location = New System.Drawing.Point(169, 81)
        Me.Cmb_Units.Name = "Cmb_Units"
        Me.Cmb_Units.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_Units.TabIndex = 4
        'Txt_LineTotalAfterDiscount
        Me.Txt_LineTotalAfterDiscount.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterDiscount.Location = New System.Drawing.Point(370, 159)
        Me.Txt_LineTotalAfterDiscount.Name = "Txt_LineTotalAfterDiscount"
        Me.Txt_LineTotalAfterDiscount.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterDiscount.TabIndex = 11
        Me.Txt_LineTotalAfterDiscount.TabStop = False
        Me.Txt_LineTotalAfterDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_LineTotalBeforeTax
        Me.Lbl_LineTotalBeforeTax.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalBeforeTax.AutoSize = True
        Me.Lbl_LineTotalBeforeTax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalBeforeTax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalBeforeTax.Location = New System.Drawing.Point(326, 162)
        Me.Lbl_LineTotalBeforeTax.Name = "Lbl_LineTotalBeforeTax"
        Me.Lbl_LineTotalBeforeTax.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalBeforeTax.TabIndex = 146
        Me.Lbl_LineTotalBeforeTax.Text = "TOTAL"
        Me.Lbl_LineTotalBeforeTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Txt_TaxValue
        Me.Txt_TaxValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxValue.Location = New System.Drawing.Point(370, 185)
        Me.Txt_TaxValue.Name = "Txt_TaxValue"
        Me.Txt_TaxValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_TaxValue.TabIndex = 7
        Me.Txt_TaxValue.TabStop = False
        Me.Txt_TaxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_LineTotalAfterWHT
        Me.Txt_LineTotalAfterWHT.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterWHT.Location = New System.Drawing.Point(370, 341)
        Me.Txt_LineTotalAfterWHT.Name = "Txt_LineTotalAfterWHT"
        Me.Txt_LineTotalAfterWHT.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterWHT.TabIndex = 18
        Me.Txt_LineTotalAfterWHT.TabStop = False
        Me.Txt_LineTotalAfterWHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_LineTotalAfterWHT
        Me.Lbl_LineTotalAfterWHT.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalAfterWHT.AutoSize = True
        Me.Lbl_LineTotalAfterWHT.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalAfterWHT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterWHT.Location = New System.Drawing.Point(326, 345)
        Me.Lbl_LineTotalAfterWHT.Name = "Lbl_LineTotalAfterWHT"
        Me.Lbl_LineTotalAfterWHT.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalAfterWHT.TabIndex = 138
        Me.Lbl_LineTotalAfterWHT.Text = "TOTAL"
        Me.Lbl_LineTotalAfterWHT.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Txt_TaxPercent
        Me.Txt_TaxPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxPercent.Location = New System.Drawing.Point(258, 185)
        Me.Txt_TaxPercent.Name = "Txt_TaxPercent"
        Me.Txt_TaxPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_TaxPercent.TabIndex = 6
        Me.Txt_TaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_DiscValue
        Me.Txt_DiscValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscValue.Location = New System.Drawing.Point(370, 107)
        Me.Txt_DiscValue.Name = "Txt_DiscValue"
        Me.Txt_DiscValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_DiscValue.TabIndex = 2
        Me.Txt_DiscValue.TabStop = False
        Me.Txt_DiscValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_DiscPercent
        Me.Txt_DiscPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscPercent.Location = New System.Drawing.Point(258, 107)
        Me.Txt_DiscPercent.Name = "Txt_DiscPercent"
        Me.Txt_DiscPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_DiscPercent.TabIndex = 1
        Me.Txt_DiscPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_Rate
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Rate.Location = New System.Drawing.Point(87, 107)
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Rate.TabIndex = 6
        Me.Txt_Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_Rate
        Me.Lbl_Rate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rate.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_Rate.TabIndex = 127
        Me.Lbl_Rate.Text = "Disc. Rate"
        'Txt_Seq
        Me.Txt_Seq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Seq.Location = New System.Drawing.Point(90, 383)
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Size = New System.Drawing.Size(26, 20)
        Me.Txt_Seq.TabIndex = 122
        Me.Txt_Seq.Visible = False
        'Txt_SaleTaxdId
        Me.Txt_SaleTaxdId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SaleTaxdId.Location = New System.Drawing.Point(25, 383)
        Me.Txt_SaleTaxdId.Name = "Txt_SaleTaxdId"
        Me.Txt_SaleTaxdId.Size = New System.Drawing.Size(27, 20)
        Me.Txt_SaleTaxdId.TabIndex = 125
        Me.Txt_SaleTaxdId.Visible = False
        'Lbl_item
        Me.Lbl_item.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_item.AutoSize = True
        Me.Lbl_item.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_item.Location = New System.Drawing.Point(3, 384)
        Me.Lbl_item.Name = "Lbl_item"
        Me.Lbl_item.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_item.TabIndex = 66
        Me.Lbl_item.Text = "Item"
        'TLP_Item
        Me.TLP_Item.AutoSize = True
        Me.TLP_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Item.ColumnCount = 2
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TLP_Item.Controls.Add(Me.Lbl_LineRemarks2, 0, 22)
        Me.TLP_Item.Controls.Add(Me.Txt_LineRemarks2, 1, 22)
        Me.TLP_Item.Controls.Add(Me.Txt_GroupTag, 1, 1)
        Me.TLP_Item.Controls.Add(Me.Lbl_GroupTag, 0, 1)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_ItemHead, 1, 11)
        Me.TLP_Item.Controls.Add(Me.Lbl_ItemHead, 0, 11)
        Me.TLP_Item.Controls.Add(Me.Lbl_QtyIMEI, 0, 0)
        Me.TLP_Item.Controls.Add(Me.Cmb_QtyIMEI, 1, 0)
        Me.TLP_Item.Controls.Add(Me.Label9, 0, 12)
        Me.TLP_Item.Controls.Add(Me.Label8, 0, 10)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_ItemCategories, 1, 10)
        Me.TLP_Item.Controls.Add(Me.Txt_CategoryItemId, 1, 12)
        Me.TLP_Item.Controls.Add(Me.Label7, 0, 2)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Contract, 1, 2)
        Me.TLP_Item.Controls.Add(Me.Txt_Serial2, 1, 8)
        Me.TLP_Item.Controls.Add(Me.Lbl_Serial2, 0, 8)
        Me.TLP_Item.Controls.Add(Me.Lbl_TransType, 0, 3)
        Me.TLP_Item.Controls.Add(Me.Cmb_TransType, 1, 3)
        Me.TLP_Item.Controls.Add(Me.Lbl_ItemLocalId, 0, 9)
        Me.TLP_Item.Controls.Add(Me.Txt_ItemLocalId, 1, 9)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Order, 1, 6)
        Me.TLP_Item.Controls.Add(Me.Lbl_Order, 0, 6)
        Me.TLP_Item.Controls.Add(Me.Lbl_ToLocation, 0, 5)
        Me.TLP_Item.Controls.Add(Me.Lbl_FromLocation, 0, 4)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib5, 1, 20)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib4, 1, 19)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib3, 1, 18)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib2, 1, 17)
        Me.TLP_Item.Controls.Add(Me.Txt_LineRemarks, 1, 21)
        Me.TLP_Item.Controls.Add(Me.Lbl_LineRemarks, 0, 21)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Job, 1, 7)
        Me.TLP_Item.Controls.Add(Me.Lbl_Barcode, 0, 13)
        Me.TLP_Item.Controls.Add(Me.Lbl_Job, 0, 7)
        Me.TLP_Item.Controls.Add(Me.Lbl_item, 0, 14)
        Me.TLP_Item.Controls.Add(Me.Lbl_Serial, 0, 15)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib1, 0, 16)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib2, 0, 17)
        Me.TLP_Item.Controls.Add(Me.Dt_Expiry, 1, 16)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Serial, 1, 15)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib3, 0, 18)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib4, 0, 19)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib5, 0, 20)
        Me.TLP_Item.Controls.Add(Me.Txt_Barcode, 1, 13)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Item, 1, 14)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_FromLocation, 1, 4)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_ToLocation, 1, 5)
        Me.TLP_Item.Location = New System.Drawing.Point(0, 0)
        Me.TLP_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Item.Name = "TLP_Item"
        Me.TLP_Item.RowCount = 23
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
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
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TLP_Item.Size = New System.Drawing.Size(370, 664)
        Me.TLP_Item.TabIndex = 0
        'Lbl_LineRemarks2
        Me.Lbl_LineRemarks2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineRemarks2.AutoSize = True
        Me.Lbl_LineRemarks2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LineRemarks2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineRemarks2.Location = New System.Drawing.Point(3, 631)
        Me.Lbl_LineRemarks2.Name = "Lbl_LineRemarks2"
        Me.Lbl_LineRemarks2.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_LineRemarks2.TabIndex = 218
        Me.Lbl_LineRemarks2.Text = "Remarks"
        'Txt_LineRemarks2
        Me.Txt_LineRemarks2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LineRemarks2.Location = New System.Drawing.Point(83, 615)
        Me.Txt_LineRemarks2.Multiline = True
        Me.Txt_LineRemarks2.Name = "Txt_LineRemarks2"
        Me.Txt_LineRemarks2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_LineRemarks2.Size = New System.Drawing.Size(277, 46)
        Me.Txt_LineRemarks2.TabIndex = 21
        'Txt_GroupTag
        Me.Txt_GroupTag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GroupTag.Location = New System.Drawing.Point(83, 29)
        Me.Txt_GroupTag.Name = "Txt_GroupTag"
        Me.Txt_GroupTag.Size = New System.Drawing.Size(83, 22)
        Me.Txt_GroupTag.TabIndex = 1
        Me.Txt_GroupTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Lbl_GroupTag
        Me.Lbl_GroupTag.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_GroupTag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GroupTag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_GroupTag.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_GroupTag.Name = "Lbl_GroupTag"
        Me.Lbl_GroupTag.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_GroupTag.TabIndex = 218
        Me.Lbl_GroupTag.Text = "Group Tag"
        Me.Lbl_GroupTag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'SlcMultiCombo_ItemHead
        Me.SlcMultiCombo_ItemHead.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemHead.Location = New System.Drawing.Point(83, 303)
        Me.SlcMultiCombo_ItemHead.MyId = ""
        Me.SlcMultiCombo_ItemHead.MyText = ""
        Me.SlcMultiCombo_ItemHead.Name = "SlcMultiCombo_ItemHead"
        Me.SlcMultiCombo_ItemHead.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemHead.TabIndex = 10
        'Lbl_ItemHead
        Me.Lbl_ItemHead.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemHead.AutoSize = True
        Me.Lbl_ItemHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemHead.Location = New System.Drawing.Point(3, 306)
        Me.Lbl_ItemHead.Name = "Lbl_ItemHead"
        Me.Lbl_ItemHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_ItemHead.TabIndex = 218
        Me.Lbl_ItemHead.Text = "Head"
        'Lbl_QtyIMEI
        Me.Lbl_QtyIMEI.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_QtyIMEI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_QtyIMEI.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyIMEI.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_QtyIMEI.Name = "Lbl_QtyIMEI"
        Me.Lbl_QtyIMEI.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_QtyIMEI.TabIndex = 219
        Me.Lbl_QtyIMEI.Text = "Qty / IMEI"
        Me.Lbl_QtyIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Cmb_QtyIMEI
        Me.Cmb_QtyIMEI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_QtyIMEI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_QtyIMEI.FormattingEnabled = True
        Me.Cmb_QtyIMEI.Items.AddRange(New Object() {"Qty", "IMEI"})
        Me.Cmb_QtyIMEI.Location = New System.Drawing.Point(83, 3)
        Me.Cmb_QtyIMEI.Name = "Cmb_QtyIMEI"
        Me.Cmb_QtyIMEI.Size = New System.Drawing.Size(117, 21)
        Me.Cmb_QtyIMEI.TabIndex = 0
        'Label9
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 332)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 217
        Me.Label9.Text = "Cat/Item Id"
        'Label8
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 280)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 217
        Me.Label8.Text = "Category"
        'SlcMultiCombo_ItemCategories
        Me.SlcMultiCombo_ItemCategories.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemCategories.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemCategories.Location = New System.Drawing.Point(83, 277)
        Me.SlcMultiCombo_ItemCategories.MyId = ""
        Me.SlcMultiCombo_ItemCategories.MyText = ""
        Me.SlcMultiCombo_ItemCategories.Name = "SlcMultiCombo_ItemCategories"
        Me.SlcMultiCombo_ItemCategories.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemCategories.TabIndex = 9
        'Txt_CategoryItemId
        Me.Txt_CategoryItemId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CategoryItemId.Location = New System.Drawing.Point(83, 329)
        Me.Txt_CategoryItemId.Name = "Txt_CategoryItemId"
        Me.Txt_CategoryItemId.Size = New System.Drawing.Size(117, 22)
        Me.Txt_CategoryItemId.TabIndex = 11
        Me.Txt_CategoryItemId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 20)
        Me.Label7.TabIndex = 217
        Me.Label7.Text = "Contract #"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'SlcMultiCombo_Contract
        Me.SlcMultiCombo_Contract.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Contract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Contract.Location = New System.Drawing.Point(83, 55)
        Me.SlcMultiCombo_Contract.MyId = ""
        Me.SlcMultiCombo_Contract.MyText = ""
        Me.SlcMultiCombo_Contract.Name = "SlcMultiCombo_Contract"
        Me.SlcMultiCombo_Contract.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Contract.TabIndex = 2
        'Txt_Serial2
        Me.Txt_Serial2.BackColor = System.Drawing.Color.Green
        Me.Txt_Serial2.Font = New System.Drawing.Font("Consolas", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Serial2.ForeColor = System.Drawing.Color.White
        Me.Txt_Serial2.Location = New System.Drawing.Point(83, 211)
        Me.Txt_Serial2.Name = "Txt_Serial2"
        Me.Txt_Serial2.Size = New System.Drawing.Size(277, 29)
        Me.Txt_Serial2.TabIndex = 8
        Me.Txt_Serial2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Lbl_Serial2
        Me.Lbl_Serial2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial2.AutoSize = True
        Me.Lbl_Serial2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial2.Location = New System.Drawing.Point(3, 221)
        Me.Lbl_Serial2.Name = "Lbl_Serial2"
        Me.Lbl_Serial2.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial2.TabIndex = 216
        Me.Lbl_Serial2.Text = "Serial"
        'Lbl_TransType
        Me.Lbl_TransType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TransType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TransType.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_TransType.Name = "Lbl_TransType"
        Me.Lbl_TransType.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_TransType.TabIndex = 216
        Me.Lbl_TransType.Text = "Type"
        Me.Lbl_TransType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Cmb_TransType
        Me.Cmb_TransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TransType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_TransType.FormattingEnabled = True
        Me.Cmb_TransType.Items.AddRange(New Object() {"Normal", "Return", "Exchange"})
        Me.Cmb_TransType.Location = New System.Drawing.Point(83, 81)
        Me.Cmb_TransType.Name = "Cmb_TransType"
        Me.Cmb_TransType.Size = New System.Drawing.Size(117, 21)
        Me.Cmb_TransType.TabIndex = 3
        'Lbl_ItemLocalId
        Me.Lbl_ItemLocalId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemLocalId.AutoSize = True
        Me.Lbl_ItemLocalId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemLocalId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemLocalId.Location = New System.Drawing.Point(3, 254)
        Me.Lbl_ItemLocalId.Name = "Lbl_ItemLocalId"
        Me.Lbl_ItemLocalId.Size = New System.Drawing.Size(71, 13)
        Me.Lbl_ItemLocalId.TabIndex = 216
        Me.Lbl_ItemLocalId.Text = "Item Local Id"
        'Txt_ItemLocalId
        Me.Txt_ItemLocalId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ItemLocalId.AutoSize = True
        Me.Txt_ItemLocalId.BackColor = System.Drawing.Color.Transparent
        Me.Txt_ItemLocalId.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_ItemLocalId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ItemLocalId.Location = New System.Drawing.Point(83, 254)
        Me.Txt_ItemLocalId.Name = "Txt_ItemLocalId"
        Me.Txt_ItemLocalId.Size = New System.Drawing.Size(13, 13)
        Me.Txt_ItemLocalId.TabIndex = 216
        Me.Txt_ItemLocalId.Text = "0"
        'SlcMultiCombo_Order
        Me.SlcMultiCombo_Order.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Order.Location = New System.Drawing.Point(83, 159)
        Me.SlcMultiCombo_Order.MyId = ""
        Me.SlcMultiCombo_Order.MyText = ""
        Me.SlcMultiCombo_Order.Name = "SlcMultiCombo_Order"
        Me.SlcMultiCombo_Order.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Order.TabIndex = 6
        'Lbl_Order
        Me.Lbl_Order.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Order.AutoSize = True
        Me.Lbl_Order.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Order.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Order.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_Order.Name = "Lbl_Order"
        Me.Lbl_Order.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Order.TabIndex = 216
        Me.Lbl_Order.Text = "Order"
        'Lbl_ToLocation
        Me.Lbl_ToLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ToLocation.AutoSize = True
        Me.Lbl_ToLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ToLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ToLocation.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_ToLocation.Name = "Lbl_ToLocation"
        Me.Lbl_ToLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_ToLocation.TabIndex = 217
        Me.Lbl_ToLocation.Text = "Location"
        'Lbl_FromLocation
        Me.Lbl_FromLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FromLocation.AutoSize = True
        Me.Lbl_FromLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FromLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FromLocation.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_FromLocation.Name = "Lbl_FromLocation"
        Me.Lbl_FromLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_FromLocation.TabIndex = 216
        Me.Lbl_FromLocation.Text = "Location"
        'Cmb_Attrib5
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(83, 537)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib5.Sorted = True
        Me.Cmb_Attrib5.TabIndex = 19
        Me.Cmb_Attrib5.Visible = False
        'Cmb_Attrib4
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(83, 511)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib4.Sorted = True
        Me.Cmb_Attrib4.TabIndex = 18
        Me.Cmb_Attrib4.Visible = False
        'Cmb_Attrib3
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(83, 485)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib3.Sorted = True
        Me.Cmb_Attrib3.TabIndex = 17
        Me.Cmb_Attrib3.Visible = False
        'Cmb_Attrib2
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(83, 459)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib2.Sorted = True
        Me.Cmb_Attrib2.TabIndex = 16
        Me.Cmb_Attrib2.Visible = False
        'Txt_LineRemarks
        Me.Txt_LineRemarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LineRemarks.Location = New System.Drawing.Point(83, 563)
        Me.Txt_LineRemarks.Multiline = True
        Me.Txt_LineRemarks.Name = "Txt_LineRemarks"
        Me.Txt_LineRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_LineRemarks.Size = New System.Drawing.Size(277, 46)
        Me.Txt_LineRemarks.TabIndex = 20
        'Lbl_LineRemarks
        Me.Lbl_LineRemarks.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineRemarks.AutoSize = True
        Me.Lbl_LineRemarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LineRemarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineRemarks.Location = New System.Drawing.Point(3, 579)
        Me.Lbl_LineRemarks.Name = "Lbl_LineRemarks"
        Me.Lbl_LineRemarks.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_LineRemarks.TabIndex = 217
        Me.Lbl_LineRemarks.Text = "Remarks"
        'SlcMultiCombo_Job
        Me.SlcMultiCombo_Job.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Job.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Job.Location = New System.Drawing.Point(83, 185)
        Me.SlcMultiCombo_Job.MyId = ""
        Me.SlcMultiCombo_Job.MyText = ""
        Me.SlcMultiCombo_Job.Name = "SlcMultiCombo_Job"
        Me.SlcMultiCombo_Job.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Job.TabIndex = 7
        'Lbl_Job
        Me.Lbl_Job.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Job.AutoSize = True
        Me.Lbl_Job.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Job.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Job.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_Job.Name = "Lbl_Job"
        Me.Lbl_Job.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_Job.TabIndex = 215
        Me.Lbl_Job.Text = "Job"
        'SlcMultiCombo_Serial
        Me.SlcMultiCombo_Serial.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Serial.Location = New System.Drawing.Point(83, 407)
        Me.SlcMultiCombo_Serial.MyId = ""
        Me.SlcMultiCombo_Serial.MyText = ""
        Me.SlcMultiCombo_Serial.Name = "SlcMultiCombo_Serial"
        Me.SlcMultiCombo_Serial.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Serial.TabIndex = 14
        'SlcMultiCombo_Item
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(83, 381)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 13
        'SlcMultiCombo_FromLocation
        Me.SlcMultiCombo_FromLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FromLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FromLocation.Location = New System.Drawing.Point(83, 107)
        Me.SlcMultiCombo_FromLocation.MyId = ""
        Me.SlcMultiCombo_FromLocation.MyText = ""
        Me.SlcMultiCombo_FromLocation.Name = "SlcMultiCombo_FromLocation"
        Me.SlcMultiCombo_FromLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_FromLocation.TabIndex = 4
        'SlcMultiCombo_ToLocation
        Me.SlcMultiCombo_ToLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ToLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ToLocation.Location = New System.Drawing.Point(83, 133)
        Me.SlcMultiCombo_ToLocation.MyId = ""
        Me.SlcMultiCombo_ToLocation.MyText = ""
        Me.SlcMultiCombo_ToLocation.Name = "SlcMultiCombo_ToLocation"
        Me.SlcMultiCombo_ToLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ToLocation.TabIndex = 5
        'TLP_QtyRate
        Me.TLP_QtyRate.AutoSize = True
        Me.TLP_QtyRate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_QtyRate.ColumnCount = 3
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty3, 1, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_qty3, 0, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitRate, 2, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_QtyType, 0, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Saving, 0, 6)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Saving, 1, 6)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_RateMax, 1, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RateMax, 0, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Rate, 0, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Rate, 1, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Qty, 0, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_CostRate, 0, 9)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty, 1, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_Units, 2, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty2, 1, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_qty2, 0, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_MinRate, 0, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_BalQty, 0, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_MinRateC, 1, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_BalQtyC, 1, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_CostRateC, 1, 9)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_QtyType, 1, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Carry, 0, 10)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Carry, 1, 10)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitCarry, 2, 10)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Zakat, 1, 11)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitZakat, 2, 11)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Zakat, 0, 11)
        Me.TLP_QtyRate.Location = New System.Drawing.Point(370, 0)
        Me.TLP_QtyRate.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_QtyRate.Name = "TLP_QtyRate"
        Me.TLP_QtyRate.RowCount = 12
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.Size = New System.Drawing.Size(226, 316)
        Me.TLP_QtyRate.TabIndex = 1
        'Txt_Qty3
        Me.Txt_Qty3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty3.Location = New System.Drawing.Point(87, 55)
        Me.Txt_Qty3.Name = "Txt_Qty3"
        Me.Txt_Qty3.Size = New System.Drawing.Size(52, 22)
        Me.Txt_Qty3.TabIndex = 2
        Me.Txt_Qty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_qty3
        Me.Lbl_qty3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_qty3.AutoSize = True
        Me.Lbl_qty3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_qty3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_qty3.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_qty3.Name = "Lbl_qty3"
        Me.Lbl_qty3.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_qty3.TabIndex = 218
        Me.Lbl_qty3.Text = "Qty3"
        'Cmb_UnitRate
        Me.Cmb_UnitRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitRate.FormattingEnabled = True
        Me.Cmb_UnitRate.Location = New System.Drawing.Point(169, 107)
        Me.Cmb_UnitRate.Name = "Cmb_UnitRate"
        Me.Cmb_UnitRate.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_UnitRate.TabIndex = 5
        'Lbl_QtyType
        Me.Lbl_QtyType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_QtyType.AutoSize = True
        Me.Lbl_QtyType.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_QtyType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyType.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_QtyType.Name = "Lbl_QtyType"
        Me.Lbl_QtyType.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_QtyType.TabIndex = 13074
        Me.Lbl_QtyType.Text = "Qty Type"
        'Lbl_Saving
        Me.Lbl_Saving.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Saving.AutoSize = True
        Me.Lbl_Saving.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Saving.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Saving.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_Saving.Name = "Lbl_Saving"
        Me.Lbl_Saving.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Saving.TabIndex = 215
        Me.Lbl_Saving.Text = "Saving"
        'Txt_Saving
        Me.Txt_Saving.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Saving.Location = New System.Drawing.Point(87, 159)
        Me.Txt_Saving.Name = "Txt_Saving"
        Me.Txt_Saving.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Saving.TabIndex = 8
        Me.Txt_Saving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_RateMax
        Me.Txt_RateMax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RateMax.Location = New System.Drawing.Point(87, 133)
        Me.Txt_RateMax.Name = "Txt_RateMax"
        Me.Txt_RateMax.Size = New System.Drawing.Size(76, 22)
        Me.Txt_RateMax.TabIndex = 7
        Me.Txt_RateMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_RateMax
        Me.Lbl_RateMax.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RateMax.AutoSize = True
        Me.Lbl_RateMax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RateMax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RateMax.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_RateMax.Name = "Lbl_RateMax"
        Me.Lbl_RateMax.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_RateMax.TabIndex = 215
        Me.Lbl_RateMax.Text = "M.R.P"
        'Lbl_CostRate
        Me.Lbl_CostRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CostRate.AutoSize = True
        Me.Lbl_CostRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_CostRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CostRate.Location = New System.Drawing.Point(3, 240)
        Me.Lbl_CostRate.Name = "Lbl_CostRate"
        Me.Lbl_CostRate.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_CostRate.TabIndex = 220
        Me.Lbl_CostRate.Text = "Cost Rate"
        'Txt_Qty2
        Me.Txt_Qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty2.Location = New System.Drawing.Point(87, 29)
        Me.Txt_Qty2.Name = "Txt_Qty2"
        Me.Txt_Qty2.Size = New System.Drawing.Size(52, 22)
        Me.Txt_Qty2.TabIndex = 1
        Me.Txt_Qty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_qty2
        Me.Lbl_qty2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_qty2.AutoSize = True
        Me.Lbl_qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_qty2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_qty2.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_qty2.Name = "Lbl_qty2"
        Me.Lbl_qty2.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_qty2.TabIndex = 217
        Me.Lbl_qty2.Text = "Qty2"
        'Lbl_MinRate
        Me.Lbl_MinRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MinRate.AutoSize = True
        Me.Lbl_MinRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_MinRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MinRate.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_MinRate.Name = "Lbl_MinRate"
        Me.Lbl_MinRate.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_MinRate.TabIndex = 218
        Me.Lbl_MinRate.Text = "Min.Sell Rate"
        'Lbl_BalQty
        Me.Lbl_BalQty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BalQty.AutoSize = True
        Me.Lbl_BalQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_BalQty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BalQty.Location = New System.Drawing.Point(3, 214)
        Me.Lbl_BalQty.Name = "Lbl_BalQty"
        Me.Lbl_BalQty.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_BalQty.TabIndex = 219
        Me.Lbl_BalQty.Text = "Bal.Qty"
        'Txt_MinRateC
        Me.Txt_MinRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinRateC.BackColor = System.Drawing.Color.White
        Me.Txt_MinRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_MinRateC.Location = New System.Drawing.Point(87, 188)
        Me.Txt_MinRateC.Name = "Txt_MinRateC"
        Me.Txt_MinRateC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_MinRateC.TabIndex = 223
        Me.Txt_MinRateC.Text = "0"
        Me.Txt_MinRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Txt_BalQtyC
        Me.Txt_BalQtyC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_BalQtyC.BackColor = System.Drawing.Color.White
        Me.Txt_BalQtyC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_BalQtyC.Location = New System.Drawing.Point(87, 214)
        Me.Txt_BalQtyC.Name = "Txt_BalQtyC"
        Me.Txt_BalQtyC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_BalQtyC.TabIndex = 222
        Me.Txt_BalQtyC.Text = "0"
        Me.Txt_BalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Txt_CostRateC
        Me.Txt_CostRateC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostRateC.BackColor = System.Drawing.Color.White
        Me.Txt_CostRateC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CostRateC.Location = New System.Drawing.Point(87, 240)
        Me.Txt_CostRateC.Name = "Txt_CostRateC"
        Me.Txt_CostRateC.Size = New System.Drawing.Size(44, 13)
        Me.Txt_CostRateC.TabIndex = 237
        Me.Txt_CostRateC.Text = "0"
        Me.Txt_CostRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Cmb_QtyType
        Me.Cmb_QtyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_QtyType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_QtyType.FormattingEnabled = True
        Me.Cmb_QtyType.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_QtyType.Location = New System.Drawing.Point(87, 3)
        Me.Cmb_QtyType.Name = "Cmb_QtyType"
        Me.Cmb_QtyType.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_QtyType.TabIndex = 0
        'Lbl_Carry
        Me.Lbl_Carry.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Carry.AutoSize = True
        Me.Lbl_Carry.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Carry.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Carry.Location = New System.Drawing.Point(3, 267)
        Me.Lbl_Carry.Name = "Lbl_Carry"
        Me.Lbl_Carry.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_Carry.TabIndex = 13075
        Me.Lbl_Carry.Text = "Carry"
        Me.Lbl_Carry.Visible = False
        'Txt_Carry
        Me.Txt_Carry.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Carry.Location = New System.Drawing.Point(87, 263)
        Me.Txt_Carry.Name = "Txt_Carry"
        Me.Txt_Carry.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Carry.TabIndex = 9
        Me.Txt_Carry.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_Carry.Visible = False
        'Cmb_UnitCarry
        Me.Cmb_UnitCarry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitCarry.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitCarry.FormattingEnabled = True
        Me.Cmb_UnitCarry.Location = New System.Drawing.Point(169, 263)
        Me.Cmb_UnitCarry.Name = "Cmb_UnitCarry"
        Me.Cmb_UnitCarry.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_UnitCarry.TabIndex = 10
        Me.Cmb_UnitCarry.Visible = False
        'Txt_Zakat
        Me.Txt_Zakat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Zakat.Location = New System.Drawing.Point(87, 291)
        Me.Txt_Zakat.Name = "Txt_Zakat"
        Me.Txt_Zakat.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Zakat.TabIndex = 11
        Me.Txt_Zakat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_Zakat.Visible = False
        'Cmb_UnitZakat
        Me.Cmb_UnitZakat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitZakat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitZakat.FormattingEnabled = True
        Me.Cmb_UnitZakat.Location = New System.Drawing.Point(169, 291)
        Me.Cmb_UnitZakat.Name = "Cmb_UnitZakat"
        Me.Cmb_UnitZakat.Size = New System.Drawing.Size(47, 21)
        Me.Cmb_UnitZakat.TabIndex = 12
        Me.Cmb_UnitZakat.Visible = False
        'Lbl_Zakat
        Me.Lbl_Zakat.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Zakat.AutoSize = True
        Me.Lbl_Zakat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Zakat.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Zakat.Location = New System.Drawing.Point(3, 295)
        Me.Lbl_Zakat.Name = "Lbl_Zakat"
        Me.Lbl_Zakat.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Zakat.TabIndex = 13078
        Me.Lbl_Zakat.Text = "Zakat"
        Me.Lbl_Zakat.Visible = False
        'Lbl_Tax2Percent
        Me.Lbl_Tax2Percent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Tax2Percent.AutoSize = True
        Me.Lbl_Tax2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Tax2Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax2Percent.Location = New System.Drawing.Point(158, 266)
        Me.Lbl_Tax2Percent.Name = "Lbl_Tax2Percent"
        Me.Lbl_Tax2Percent.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_Tax2Percent.TabIndex = 218
        Me.Lbl_Tax2Percent.Text = "Add: Tax(2) %"
        'Txt_Tax2Percent
        Me.Txt_Tax2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Tax2Percent.Location = New System.Drawing.Point(258, 263)
        Me.Txt_Tax2Percent.Name = "Txt_Tax2Percent"
        Me.Txt_Tax2Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Tax2Percent.TabIndex = 12
        Me.Txt_Tax2Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_Tax2Value
        Me.Lbl_Tax2Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Tax2Value.AutoSize = True
        Me.Lbl_Tax2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Tax2Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax2Value.Location = New System.Drawing.Point(329, 266)
        Me.Lbl_Tax2Value.Name = "Lbl_Tax2Value"
        Me.Lbl_Tax2Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Tax2Value.TabIndex = 220
        Me.Lbl_Tax2Value.Text = "Value"
        'Txt_Tax2Value
        Me.Txt_Tax2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Tax2Value.Location = New System.Drawing.Point(370, 263)
        Me.Txt_Tax2Value.Name = "Txt_Tax2Value"
        Me.Txt_Tax2Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Tax2Value.TabIndex = 13
        Me.Txt_Tax2Value.TabStop = False
        Me.Txt_Tax2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Cancel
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
        'Cmd_Save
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
        'Cmd_SaveNew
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
        'Lbl_Id
        Me.Lbl_Id.AutoSize = True
        Me.Lbl_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Id.Location = New System.Drawing.Point(122, 386)
        Me.Lbl_Id.Name = "Lbl_Id"
        Me.Lbl_Id.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_Id.TabIndex = 212
        Me.Lbl_Id.Text = "Lbl_Id"
        Me.Lbl_Id.Visible = False
        'Panel_SaveCancel
        Me.Panel_SaveCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel_SaveCancel.AutoSize = True
        Me.Panel_SaveCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_Save)
        Me.Panel_SaveCancel.Controls.Add(Me.Cancel)
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_SaveNew)
        Me.Panel_SaveCancel.Location = New System.Drawing.Point(959, 243)
        Me.Panel_SaveCancel.Name = "Panel_SaveCancel"
        Me.Panel_SaveCancel.Size = New System.Drawing.Size(285, 31)
        Me.Panel_SaveCancel.TabIndex = 3
        'Grd_RecentTransactions
        Me.Grd_RecentTransactions.AllowUserToAddRows = False
        Me.Grd_RecentTransactions.AllowUserToDeleteRows = False
        Me.Grd_RecentTransactions.AllowUserToResizeColumns = False
        Me.Grd_RecentTransactions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Grd_RecentTransactions.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_RecentTransactions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RecentTransactions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_RecentTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_RecentTransactions.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_RecentTransactions.GridColor = System.Drawing.Color.White
        Me.Grd_RecentTransactions.Location = New System.Drawing.Point(-557, 2303)
        Me.Grd_RecentTransactions.MultiSelect = False
        Me.Grd_RecentTransactions.Name = "Grd_RecentTransactions"
        Me.Grd_RecentTransactions.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RecentTransactions.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_RecentTransactions.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_RecentTransactions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_RecentTransactions.ShowCellErrors = False
        Me.Grd_RecentTransactions.ShowEditingIcon = False
        Me.Grd_RecentTransactions.ShowRowErrors = False
        Me.Grd_RecentTransactions.Size = New System.Drawing.Size(784, 153)
        Me.Grd_RecentTransactions.TabIndex = 213
        Me.Grd_RecentTransactions.Visible = False
        'Tlp_Totals
        Me.Tlp_Totals.AutoSize = True
        Me.Tlp_Totals.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Totals.ColumnCount = 8
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Totals.Controls.Add(Me.Txt_Disc2Value, 6, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Disc2Value, 5, 5)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Disc2Percent, 4, 5)
        Me.Tlp_Totals.Controls.Add(Me.Label12, 3, 5)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Disc2OnRate, 2, 5)
        Me.Tlp_Totals.Controls.Add(Me.Label11, 1, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Shipment, 2, 16)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterIbft, 6, 20)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterIbft, 5, 20)
        Me.Tlp_Totals.Controls.Add(Me.Txt_IbftValue, 6, 19)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_IbftValue, 5, 19)
        Me.Tlp_Totals.Controls.Add(Me.Txt_IbftPercent, 4, 19)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_IbftPercent, 2, 19)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterGstOnShipment, 6, 18)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterGstOnShipment, 5, 18)
        Me.Tlp_Totals.Controls.Add(Me.Txt_GstOnShipmentValue, 6, 17)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_GstOnShipmentValue, 5, 17)
        Me.Tlp_Totals.Controls.Add(Me.Txt_GstOnShipmentPercent, 4, 17)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_GstOnShipmentPercent, 2, 17)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterComm, 6, 15)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterComm, 5, 15)
        Me.Tlp_Totals.Controls.Add(Me.Txt_CommValue, 6, 14)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_CommValue, 5, 14)
        Me.Tlp_Totals.Controls.Add(Me.Txt_CommPercent, 4, 14)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Commission, 2, 14)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Disc2Percent, 0, 5)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByCount, 2, 9)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByWeight, 2, 8)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByCountValue, 5, 9)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByCountValue, 6, 9)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByWeightValue, 6, 8)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByCountMultiplier, 4, 9)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxByWeightMultiplier, 4, 8)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotal, 6, 0)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotal, 5, 0)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterSoleDisc, 6, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterDistDisc, 6, 2)
        Me.Tlp_Totals.Controls.Add(Me.Label6, 5, 3)
        Me.Tlp_Totals.Controls.Add(Me.Label5, 5, 2)
        Me.Tlp_Totals.Controls.Add(Me.Txt_SoleDisc, 2, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DistDisc, 2, 2)
        Me.Tlp_Totals.Controls.Add(Me.Label4, 0, 3)
        Me.Tlp_Totals.Controls.Add(Me.Label3, 0, 2)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Wht1Value, 6, 12)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Wht1Value, 5, 12)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Wht1Percent, 4, 12)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Wht1Percent, 2, 12)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TradeOffer, 2, 1)
        Me.Tlp_Totals.Controls.Add(Me.lbl_LineTotalBeforeDiscount, 5, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterTradeOffer, 6, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxPercent, 4, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscValue, 6, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxValue, 5, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_TaxValue, 6, 7)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalBeforeTax, 5, 6)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterDiscount, 6, 6)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_DiscValue, 5, 4)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Tax2Value, 6, 10)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Tax2Value, 5, 10)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Tax2Percent, 4, 10)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_Tax2Percent, 2, 10)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TradeOffer, 0, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterWHT, 6, 13)
        Me.Tlp_Totals.Controls.Add(Me.Txt_LineTotalAfterTax, 6, 11)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalAfterWHT, 5, 13)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_LineTotalBeforeWht, 5, 11)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxPercent, 2, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscPercent, 4, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_DiscPercent, 0, 4)
        Me.Tlp_Totals.Controls.Add(Me.Txt_DiscOnRate, 2, 4)
        Me.Tlp_Totals.Controls.Add(Me.Label1, 3, 4)
        Me.Tlp_Totals.Controls.Add(Me.Label2, 1, 4)
        Me.Tlp_Totals.Controls.Add(Me.Lbl_TaxByWeightValue, 5, 8)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Shipment, 6, 16)
        Me.Tlp_Totals.Location = New System.Drawing.Point(370, 316)
        Me.Tlp_Totals.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Totals.Name = "Tlp_Totals"
        Me.Tlp_Totals.RowCount = 21
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Totals.Size = New System.Drawing.Size(517, 562)
        Me.Tlp_Totals.TabIndex = 2
        'Txt_Disc2Value
        Me.Txt_Disc2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Disc2Value.Location = New System.Drawing.Point(370, 133)
        Me.Txt_Disc2Value.Name = "Txt_Disc2Value"
        Me.Txt_Disc2Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Disc2Value.TabIndex = 5
        Me.Txt_Disc2Value.TabStop = False
        Me.Txt_Disc2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_Disc2Value
        Me.Lbl_Disc2Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Disc2Value.AutoSize = True
        Me.Lbl_Disc2Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Disc2Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Disc2Value.Location = New System.Drawing.Point(329, 136)
        Me.Lbl_Disc2Value.Name = "Lbl_Disc2Value"
        Me.Lbl_Disc2Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Disc2Value.TabIndex = 216
        Me.Lbl_Disc2Value.Text = "Value"
        'Txt_Disc2Percent
        Me.Txt_Disc2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Disc2Percent.Location = New System.Drawing.Point(258, 133)
        Me.Txt_Disc2Percent.Name = "Txt_Disc2Percent"
        Me.Txt_Disc2Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Disc2Percent.TabIndex = 4
        Me.Txt_Disc2Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label12
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(238, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 13)
        Me.Label12.TabIndex = 216
        Me.Label12.Text = "%"
        'Txt_Disc2OnRate
        Me.Txt_Disc2OnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Disc2OnRate.Location = New System.Drawing.Point(133, 133)
        Me.Txt_Disc2OnRate.Name = "Txt_Disc2OnRate"
        Me.Txt_Disc2OnRate.Size = New System.Drawing.Size(74, 22)
        Me.Txt_Disc2OnRate.TabIndex = 3
        Me.Txt_Disc2OnRate.TabStop = False
        Me.Txt_Disc2OnRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label11
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(90, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 216
        Me.Label11.Text = "Per Pc"
        'Lbl_Shipment
        Me.Lbl_Shipment.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Shipment.AutoSize = True
        Me.Lbl_Shipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Shipment.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Shipment.Location = New System.Drawing.Point(176, 429)
        Me.Lbl_Shipment.Name = "Lbl_Shipment"
        Me.Lbl_Shipment.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_Shipment.TabIndex = 219
        Me.Lbl_Shipment.Text = "Shipment"
        Me.Lbl_Shipment.Visible = False
        'Txt_LineTotalAfterIbft
        Me.Txt_LineTotalAfterIbft.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterIbft.Location = New System.Drawing.Point(370, 537)
        Me.Txt_LineTotalAfterIbft.Name = "Txt_LineTotalAfterIbft"
        Me.Txt_LineTotalAfterIbft.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterIbft.TabIndex = 220
        Me.Txt_LineTotalAfterIbft.TabStop = False
        Me.Txt_LineTotalAfterIbft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_LineTotalAfterIbft.Visible = False
        'Lbl_LineTotalAfterIbft
        Me.Lbl_LineTotalAfterIbft.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalAfterIbft.AutoSize = True
        Me.Lbl_LineTotalAfterIbft.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalAfterIbft.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterIbft.Location = New System.Drawing.Point(326, 541)
        Me.Lbl_LineTotalAfterIbft.Name = "Lbl_LineTotalAfterIbft"
        Me.Lbl_LineTotalAfterIbft.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalAfterIbft.TabIndex = 220
        Me.Lbl_LineTotalAfterIbft.Text = "TOTAL"
        Me.Lbl_LineTotalAfterIbft.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_LineTotalAfterIbft.Visible = False
        'Txt_IbftValue
        Me.Txt_IbftValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_IbftValue.Location = New System.Drawing.Point(370, 509)
        Me.Txt_IbftValue.Name = "Txt_IbftValue"
        Me.Txt_IbftValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_IbftValue.TabIndex = 220
        Me.Txt_IbftValue.TabStop = False
        Me.Txt_IbftValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_IbftValue.Visible = False
        'Lbl_IbftValue
        Me.Lbl_IbftValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_IbftValue.AutoSize = True
        Me.Lbl_IbftValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_IbftValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_IbftValue.Location = New System.Drawing.Point(329, 513)
        Me.Lbl_IbftValue.Name = "Lbl_IbftValue"
        Me.Lbl_IbftValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_IbftValue.TabIndex = 220
        Me.Lbl_IbftValue.Text = "Value"
        Me.Lbl_IbftValue.Visible = False
        'Txt_IbftPercent
        Me.Txt_IbftPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_IbftPercent.Location = New System.Drawing.Point(258, 509)
        Me.Txt_IbftPercent.Name = "Txt_IbftPercent"
        Me.Txt_IbftPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_IbftPercent.TabIndex = 220
        Me.Txt_IbftPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_IbftPercent.Visible = False
        'Lbl_IbftPercent
        Me.Lbl_IbftPercent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_IbftPercent.AutoSize = True
        Me.Lbl_IbftPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_IbftPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_IbftPercent.Location = New System.Drawing.Point(141, 513)
        Me.Lbl_IbftPercent.Name = "Lbl_IbftPercent"
        Me.Lbl_IbftPercent.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_IbftPercent.TabIndex = 220
        Me.Lbl_IbftPercent.Text = "Less: IBFT Chg %"
        Me.Lbl_IbftPercent.Visible = False
        'Txt_LineTotalAfterGstOnShipment
        Me.Txt_LineTotalAfterGstOnShipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterGstOnShipment.Location = New System.Drawing.Point(370, 481)
        Me.Txt_LineTotalAfterGstOnShipment.Name = "Txt_LineTotalAfterGstOnShipment"
        Me.Txt_LineTotalAfterGstOnShipment.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterGstOnShipment.TabIndex = 219
        Me.Txt_LineTotalAfterGstOnShipment.TabStop = False
        Me.Txt_LineTotalAfterGstOnShipment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_LineTotalAfterGstOnShipment.Visible = False
        'Lbl_LineTotalAfterGstOnShipment
        Me.Lbl_LineTotalAfterGstOnShipment.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalAfterGstOnShipment.AutoSize = True
        Me.Lbl_LineTotalAfterGstOnShipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalAfterGstOnShipment.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterGstOnShipment.Location = New System.Drawing.Point(326, 485)
        Me.Lbl_LineTotalAfterGstOnShipment.Name = "Lbl_LineTotalAfterGstOnShipment"
        Me.Lbl_LineTotalAfterGstOnShipment.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalAfterGstOnShipment.TabIndex = 219
        Me.Lbl_LineTotalAfterGstOnShipment.Text = "TOTAL"
        Me.Lbl_LineTotalAfterGstOnShipment.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_LineTotalAfterGstOnShipment.Visible = False
        'Txt_GstOnShipmentValue
        Me.Txt_GstOnShipmentValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_GstOnShipmentValue.Location = New System.Drawing.Point(370, 453)
        Me.Txt_GstOnShipmentValue.Name = "Txt_GstOnShipmentValue"
        Me.Txt_GstOnShipmentValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_GstOnShipmentValue.TabIndex = 219
        Me.Txt_GstOnShipmentValue.TabStop = False
        Me.Txt_GstOnShipmentValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_GstOnShipmentValue.Visible = False
        'Lbl_GstOnShipmentValue
        Me.Lbl_GstOnShipmentValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_GstOnShipmentValue.AutoSize = True
        Me.Lbl_GstOnShipmentValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_GstOnShipmentValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_GstOnShipmentValue.Location = New System.Drawing.Point(329, 457)
        Me.Lbl_GstOnShipmentValue.Name = "Lbl_GstOnShipmentValue"
        Me.Lbl_GstOnShipmentValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_GstOnShipmentValue.TabIndex = 219
        Me.Lbl_GstOnShipmentValue.Text = "Value"
        Me.Lbl_GstOnShipmentValue.Visible = False
        'Txt_GstOnShipmentPercent
        Me.Txt_GstOnShipmentPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_GstOnShipmentPercent.Location = New System.Drawing.Point(258, 453)
        Me.Txt_GstOnShipmentPercent.Name = "Txt_GstOnShipmentPercent"
        Me.Txt_GstOnShipmentPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_GstOnShipmentPercent.TabIndex = 219
        Me.Txt_GstOnShipmentPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_GstOnShipmentPercent.Visible = False
        'Lbl_GstOnShipmentPercent
        Me.Lbl_GstOnShipmentPercent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_GstOnShipmentPercent.AutoSize = True
        Me.Lbl_GstOnShipmentPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_GstOnShipmentPercent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_GstOnShipmentPercent.Location = New System.Drawing.Point(142, 457)
        Me.Lbl_GstOnShipmentPercent.Name = "Lbl_GstOnShipmentPercent"
        Me.Lbl_GstOnShipmentPercent.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_GstOnShipmentPercent.TabIndex = 219
        Me.Lbl_GstOnShipmentPercent.Text = "Less: GST/Shp %"
        Me.Lbl_GstOnShipmentPercent.Visible = False
        'Txt_LineTotalAfterComm
        Me.Txt_LineTotalAfterComm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterComm.Location = New System.Drawing.Point(370, 397)
        Me.Txt_LineTotalAfterComm.Name = "Txt_LineTotalAfterComm"
        Me.Txt_LineTotalAfterComm.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterComm.TabIndex = 218
        Me.Txt_LineTotalAfterComm.TabStop = False
        Me.Txt_LineTotalAfterComm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_LineTotalAfterComm.Visible = False
        'Lbl_LineTotalAfterComm
        Me.Lbl_LineTotalAfterComm.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalAfterComm.AutoSize = True
        Me.Lbl_LineTotalAfterComm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalAfterComm.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalAfterComm.Location = New System.Drawing.Point(326, 401)
        Me.Lbl_LineTotalAfterComm.Name = "Lbl_LineTotalAfterComm"
        Me.Lbl_LineTotalAfterComm.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalAfterComm.TabIndex = 218
        Me.Lbl_LineTotalAfterComm.Text = "TOTAL"
        Me.Lbl_LineTotalAfterComm.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl_LineTotalAfterComm.Visible = False
        'Txt_CommValue
        Me.Txt_CommValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CommValue.Location = New System.Drawing.Point(370, 369)
        Me.Txt_CommValue.Name = "Txt_CommValue"
        Me.Txt_CommValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_CommValue.TabIndex = 218
        Me.Txt_CommValue.TabStop = False
        Me.Txt_CommValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_CommValue.Visible = False
        'Lbl_CommValue
        Me.Lbl_CommValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_CommValue.AutoSize = True
        Me.Lbl_CommValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_CommValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CommValue.Location = New System.Drawing.Point(329, 373)
        Me.Lbl_CommValue.Name = "Lbl_CommValue"
        Me.Lbl_CommValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_CommValue.TabIndex = 218
        Me.Lbl_CommValue.Text = "Value"
        Me.Lbl_CommValue.Visible = False
        'Txt_CommPercent
        Me.Txt_CommPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CommPercent.Location = New System.Drawing.Point(258, 369)
        Me.Txt_CommPercent.Name = "Txt_CommPercent"
        Me.Txt_CommPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_CommPercent.TabIndex = 218
        Me.Txt_CommPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_CommPercent.Visible = False
        'Lbl_Commission
        Me.Lbl_Commission.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Commission.AutoSize = True
        Me.Lbl_Commission.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Commission.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Commission.Location = New System.Drawing.Point(151, 373)
        Me.Lbl_Commission.Name = "Lbl_Commission"
        Me.Lbl_Commission.Size = New System.Drawing.Size(81, 13)
        Me.Lbl_Commission.TabIndex = 218
        Me.Lbl_Commission.Text = "Less: Comm. %"
        Me.Lbl_Commission.Visible = False
        'Lbl_Disc2Percent
        Me.Lbl_Disc2Percent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Disc2Percent.AutoSize = True
        Me.Lbl_Disc2Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Disc2Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Disc2Percent.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_Disc2Percent.Name = "Lbl_Disc2Percent"
        Me.Lbl_Disc2Percent.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Disc2Percent.TabIndex = 216
        Me.Lbl_Disc2Percent.Text = "Less: Disc2."
        Me.Lbl_Disc2Percent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_TaxByCount
        Me.Lbl_TaxByCount.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByCount.AutoSize = True
        Me.Lbl_TaxByCount.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByCount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByCount.Location = New System.Drawing.Point(158, 240)
        Me.Lbl_TaxByCount.Name = "Lbl_TaxByCount"
        Me.Lbl_TaxByCount.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_TaxByCount.TabIndex = 216
        Me.Lbl_TaxByCount.Text = "Add: Tax/Qty."
        'Lbl_TaxByWeight
        Me.Lbl_TaxByWeight.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByWeight.AutoSize = True
        Me.Lbl_TaxByWeight.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByWeight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByWeight.Location = New System.Drawing.Point(160, 214)
        Me.Lbl_TaxByWeight.Name = "Lbl_TaxByWeight"
        Me.Lbl_TaxByWeight.Size = New System.Drawing.Size(72, 13)
        Me.Lbl_TaxByWeight.TabIndex = 216
        Me.Lbl_TaxByWeight.Text = "Add: Tax/Wt."
        'Lbl_TaxByCountValue
        Me.Lbl_TaxByCountValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByCountValue.AutoSize = True
        Me.Lbl_TaxByCountValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByCountValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByCountValue.Location = New System.Drawing.Point(329, 240)
        Me.Lbl_TaxByCountValue.Name = "Lbl_TaxByCountValue"
        Me.Lbl_TaxByCountValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_TaxByCountValue.TabIndex = 216
        Me.Lbl_TaxByCountValue.Text = "Value"
        'Txt_TaxByCountValue
        Me.Txt_TaxByCountValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByCountValue.Location = New System.Drawing.Point(370, 237)
        Me.Txt_TaxByCountValue.Name = "Txt_TaxByCountValue"
        Me.Txt_TaxByCountValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_TaxByCountValue.TabIndex = 11
        Me.Txt_TaxByCountValue.TabStop = False
        Me.Txt_TaxByCountValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_TaxByWeightValue
        Me.Txt_TaxByWeightValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByWeightValue.Location = New System.Drawing.Point(370, 211)
        Me.Txt_TaxByWeightValue.Name = "Txt_TaxByWeightValue"
        Me.Txt_TaxByWeightValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_TaxByWeightValue.TabIndex = 9
        Me.Txt_TaxByWeightValue.TabStop = False
        Me.Txt_TaxByWeightValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_TaxByCountMultiplier
        Me.Txt_TaxByCountMultiplier.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByCountMultiplier.Location = New System.Drawing.Point(258, 237)
        Me.Txt_TaxByCountMultiplier.Name = "Txt_TaxByCountMultiplier"
        Me.Txt_TaxByCountMultiplier.Size = New System.Drawing.Size(47, 22)
        Me.Txt_TaxByCountMultiplier.TabIndex = 10
        Me.Txt_TaxByCountMultiplier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_TaxByWeightMultiplier
        Me.Txt_TaxByWeightMultiplier.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxByWeightMultiplier.Location = New System.Drawing.Point(258, 211)
        Me.Txt_TaxByWeightMultiplier.Name = "Txt_TaxByWeightMultiplier"
        Me.Txt_TaxByWeightMultiplier.Size = New System.Drawing.Size(47, 22)
        Me.Txt_TaxByWeightMultiplier.TabIndex = 8
        Me.Txt_TaxByWeightMultiplier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_LineTotal
        Me.Txt_LineTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotal.Location = New System.Drawing.Point(370, 3)
        Me.Txt_LineTotal.Name = "Txt_LineTotal"
        Me.Txt_LineTotal.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotal.TabIndex = 216
        Me.Txt_LineTotal.TabStop = False
        Me.Txt_LineTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_LineTotal
        Me.Lbl_LineTotal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotal.AutoSize = True
        Me.Lbl_LineTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotal.Location = New System.Drawing.Point(326, 6)
        Me.Lbl_LineTotal.Name = "Lbl_LineTotal"
        Me.Lbl_LineTotal.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotal.TabIndex = 216
        Me.Lbl_LineTotal.Text = "TOTAL"
        Me.Lbl_LineTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Txt_LineTotalAfterSoleDisc
        Me.Txt_LineTotalAfterSoleDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterSoleDisc.Location = New System.Drawing.Point(370, 81)
        Me.Txt_LineTotalAfterSoleDisc.Name = "Txt_LineTotalAfterSoleDisc"
        Me.Txt_LineTotalAfterSoleDisc.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterSoleDisc.TabIndex = 216
        Me.Txt_LineTotalAfterSoleDisc.TabStop = False
        Me.Txt_LineTotalAfterSoleDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_LineTotalAfterDistDisc
        Me.Txt_LineTotalAfterDistDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterDistDisc.Location = New System.Drawing.Point(370, 55)
        Me.Txt_LineTotalAfterDistDisc.Name = "Txt_LineTotalAfterDistDisc"
        Me.Txt_LineTotalAfterDistDisc.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterDistDisc.TabIndex = 216
        Me.Txt_LineTotalAfterDistDisc.TabStop = False
        Me.Txt_LineTotalAfterDistDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label6
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(326, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 216
        Me.Label6.Text = "TOTAL"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label5
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(326, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 216
        Me.Label5.Text = "TOTAL"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Txt_SoleDisc
        Me.Txt_SoleDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_SoleDisc.Location = New System.Drawing.Point(133, 81)
        Me.Txt_SoleDisc.Name = "Txt_SoleDisc"
        Me.Txt_SoleDisc.Size = New System.Drawing.Size(74, 22)
        Me.Txt_SoleDisc.TabIndex = 216
        Me.Txt_SoleDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Txt_DistDisc
        Me.Txt_DistDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DistDisc.Location = New System.Drawing.Point(133, 55)
        Me.Txt_DistDisc.Name = "Txt_DistDisc"
        Me.Txt_DistDisc.Size = New System.Drawing.Size(74, 22)
        Me.Txt_DistDisc.TabIndex = 216
        Me.Txt_DistDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label4
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 216
        Me.Label4.Text = "Sole Disc."
        'Label3
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 216
        Me.Label3.Text = "Dist. Disc."
        'Txt_Wht1Value
        Me.Txt_Wht1Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Wht1Value.Location = New System.Drawing.Point(370, 315)
        Me.Txt_Wht1Value.Name = "Txt_Wht1Value"
        Me.Txt_Wht1Value.Size = New System.Drawing.Size(69, 22)
        Me.Txt_Wht1Value.TabIndex = 8
        Me.Txt_Wht1Value.TabStop = False
        Me.Txt_Wht1Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_Wht1Value
        Me.Lbl_Wht1Value.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Wht1Value.AutoSize = True
        Me.Lbl_Wht1Value.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Wht1Value.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Wht1Value.Location = New System.Drawing.Point(329, 318)
        Me.Lbl_Wht1Value.Name = "Lbl_Wht1Value"
        Me.Lbl_Wht1Value.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Wht1Value.TabIndex = 221
        Me.Lbl_Wht1Value.Text = "Value"
        'Txt_Wht1Percent
        Me.Txt_Wht1Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Wht1Percent.Location = New System.Drawing.Point(258, 315)
        Me.Txt_Wht1Percent.Name = "Txt_Wht1Percent"
        Me.Txt_Wht1Percent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_Wht1Percent.TabIndex = 14
        Me.Txt_Wht1Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_Wht1Percent
        Me.Lbl_Wht1Percent.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_Wht1Percent.AutoSize = True
        Me.Lbl_Wht1Percent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Wht1Percent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Wht1Percent.Location = New System.Drawing.Point(145, 318)
        Me.Lbl_Wht1Percent.Name = "Lbl_Wht1Percent"
        Me.Lbl_Wht1Percent.Size = New System.Drawing.Size(87, 13)
        Me.Lbl_Wht1Percent.TabIndex = 219
        Me.Lbl_Wht1Percent.Text = "Add: W/h Tax %"
        'Txt_LineTotalAfterTax
        Me.Txt_LineTotalAfterTax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterTax.Location = New System.Drawing.Point(370, 289)
        Me.Txt_LineTotalAfterTax.Name = "Txt_LineTotalAfterTax"
        Me.Txt_LineTotalAfterTax.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterTax.TabIndex = 216
        Me.Txt_LineTotalAfterTax.TabStop = False
        Me.Txt_LineTotalAfterTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_LineTotalBeforeWht
        Me.Lbl_LineTotalBeforeWht.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_LineTotalBeforeWht.AutoSize = True
        Me.Lbl_LineTotalBeforeWht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LineTotalBeforeWht.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineTotalBeforeWht.Location = New System.Drawing.Point(326, 292)
        Me.Lbl_LineTotalBeforeWht.Name = "Lbl_LineTotalBeforeWht"
        Me.Lbl_LineTotalBeforeWht.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_LineTotalBeforeWht.TabIndex = 216
        Me.Lbl_LineTotalBeforeWht.Text = "TOTAL"
        Me.Lbl_LineTotalBeforeWht.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Txt_DiscOnRate
        Me.Txt_DiscOnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscOnRate.Location = New System.Drawing.Point(133, 107)
        Me.Txt_DiscOnRate.Name = "Txt_DiscOnRate"
        Me.Txt_DiscOnRate.Size = New System.Drawing.Size(74, 22)
        Me.Txt_DiscOnRate.TabIndex = 0
        Me.Txt_DiscOnRate.TabStop = False
        Me.Txt_DiscOnRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label1
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(238, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "%"
        'Label2
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(90, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Per Pc"
        'Lbl_TaxByWeightValue
        Me.Lbl_TaxByWeightValue.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_TaxByWeightValue.AutoSize = True
        Me.Lbl_TaxByWeightValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TaxByWeightValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxByWeightValue.Location = New System.Drawing.Point(329, 214)
        Me.Lbl_TaxByWeightValue.Name = "Lbl_TaxByWeightValue"
        Me.Lbl_TaxByWeightValue.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_TaxByWeightValue.TabIndex = 216
        Me.Lbl_TaxByWeightValue.Text = "Value"
        'Txt_Shipment
        Me.Txt_Shipment.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Shipment.Location = New System.Drawing.Point(370, 425)
        Me.Txt_Shipment.Name = "Txt_Shipment"
        Me.Txt_Shipment.Size = New System.Drawing.Size(74, 22)
        Me.Txt_Shipment.TabIndex = 218
        Me.Txt_Shipment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_Shipment.Visible = False
        'Tlp_PackingWeight
        Me.Tlp_PackingWeight.AutoSize = True
        Me.Tlp_PackingWeight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PackingWeight.ColumnCount = 3
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_PackingWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_PackingWeight.Controls.Add(Me.Lbl_Weight, 0, 0)
        Me.Tlp_PackingWeight.Controls.Add(Me.Txt_Weight, 1, 0)
        Me.Tlp_PackingWeight.Location = New System.Drawing.Point(0, 664)
        Me.Tlp_PackingWeight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PackingWeight.Name = "Tlp_PackingWeight"
        Me.Tlp_PackingWeight.RowCount = 1
        Me.Tlp_PackingWeight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PackingWeight.Size = New System.Drawing.Size(181, 26)
        Me.Tlp_PackingWeight.TabIndex = 215
        'FlowLayoutPanel1
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.TLP_Item)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_PackingWeight)
        Me.FlowLayoutPanel1.Controls.Add(Me.TLP_QtyRate)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Totals)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Serial)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_SaveCancel)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(897, 961)
        Me.FlowLayoutPanel1.TabIndex = 216
        'Panel_Serial
        Me.Panel_Serial.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel_Serial.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Serial.Controls.Add(Me.Tb_Serial)
        Me.Panel_Serial.Controls.Add(Me.Grd_Serial)
        Me.Panel_Serial.Controls.Add(Me.Lbl_HeadingSerial)
        Me.Panel_Serial.Location = New System.Drawing.Point(890, 3)
        Me.Panel_Serial.Name = "Panel_Serial"
        Me.Panel_Serial.Size = New System.Drawing.Size(423, 234)
        Me.Panel_Serial.TabIndex = 217
        'Tb_Serial
        Me.Tb_Serial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Serial.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Serial.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Serial.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_SerialAdd, Me.Tb_SerialDelete, Me.Tb_SerialEdit})
        Me.Tb_Serial.Location = New System.Drawing.Point(312, 3)
        Me.Tb_Serial.Name = "Tb_Serial"
        Me.Tb_Serial.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Serial.TabIndex = 5007
        Me.Tb_Serial.Text = "ToolStrip3"
        'Tb_SerialAdd
        Me.Tb_SerialAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_SerialAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SerialAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_SerialAdd.Image = CType(resources.GetObject("Tb_SerialAdd.Image"), System.Drawing.Image)
        Me.Tb_SerialAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SerialAdd.Name = "Tb_SerialAdd"
        Me.Tb_SerialAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SerialAdd.Text = "&Add"
        'Tb_SerialDelete
        Me.Tb_SerialDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_SerialDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SerialDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_SerialDelete.Image = CType(resources.GetObject("Tb_SerialDelete.Image"), System.Drawing.Image)
        Me.Tb_SerialDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SerialDelete.Name = "Tb_SerialDelete"
        Me.Tb_SerialDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_SerialDelete.Text = "&Delete"
        'Tb_SerialEdit
        Me.Tb_SerialEdit.BackColor = System.Drawing.Color.DimGray
        Me.Tb_SerialEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SerialEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_SerialEdit.Image = CType(resources.GetObject("Tb_SerialEdit.Image"), System.Drawing.Image)
        Me.Tb_SerialEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SerialEdit.Name = "Tb_SerialEdit"
        Me.Tb_SerialEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SerialEdit.Text = "&Edit"
        'Grd_Serial
        Me.Grd_Serial.AllowUserToAddRows = False
        Me.Grd_Serial.AllowUserToDeleteRows = False
        Me.Grd_Serial.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Serial.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Serial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Serial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Serial.Location = New System.Drawing.Point(6, 31)
        Me.Grd_Serial.MultiSelect = False
        Me.Grd_Serial.Name = "Grd_Serial"
        Me.Grd_Serial.ReadOnly = True
        Me.Grd_Serial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Serial.Size = New System.Drawing.Size(415, 194)
        Me.Grd_Serial.TabIndex = 5006
        'Lbl_HeadingSerial
        Me.Lbl_HeadingSerial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingSerial.BackColor = System.Drawing.Color.Gold
        Me.Lbl_HeadingSerial.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingSerial.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_HeadingSerial.Location = New System.Drawing.Point(6, 4)
        Me.Lbl_HeadingSerial.Name = "Lbl_HeadingSerial"
        Me.Lbl_HeadingSerial.Size = New System.Drawing.Size(414, 22)
        Me.Lbl_HeadingSerial.TabIndex = 5008
        Me.Lbl_HeadingSerial.Text = "Details"
        Me.Lbl_HeadingSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Frm_SaleTaxInvoiceAddEdit3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(903, 964)
        Me.ControlBox = False
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Txt_DcdId)
        Me.Controls.Add(Me.Txt_SaleTaxdId)
        Me.Controls.Add(Me.Txt_Seq)
        Me.Controls.Add(Me.Grd_RecentTransactions)
        Me.Controls.Add(Me.Lbl_Id)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoiceAddEdit3"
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
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Panel_Serial.ResumeLayout(False)
        Me.Panel_Serial.PerformLayout()
        Me.Tb_Serial.ResumeLayout(False)
        Me.Tb_Serial.PerformLayout()
        CType(Me.Grd_Serial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
