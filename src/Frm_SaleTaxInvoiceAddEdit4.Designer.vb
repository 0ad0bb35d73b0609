Partial Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.Txt_LineRemarks3 = New System.Windows.Forms.TextBox()
        Me.Lbl_LineRemarks2 = New System.Windows.Forms.Label()
        Me.Txt_LineRemarks2 = New System.Windows.Forms.TextBox()
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox()
        Me.Chk_Attrib5 = New System.Windows.Forms.CheckBox()
        Me.Chk_Serial = New System.Windows.Forms.CheckBox()
        Me.Chk_Attrib4 = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_ItemHead = New slcMultiCombo.slcMultiCombo()
        Me.Chk_Attrib3 = New System.Windows.Forms.CheckBox()
        Me.Lbl_LineRemarks3 = New System.Windows.Forms.Label()
        Me.Chk_Attrib2 = New System.Windows.Forms.CheckBox()
        Me.Lbl_ItemHead = New System.Windows.Forms.Label()
        Me.Chk_Attrib1 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ItemCategories = New slcMultiCombo.slcMultiCombo()
        Me.Txt_CategoryItemId = New System.Windows.Forms.TextBox()
        Me.Txt_Serial2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Serial2 = New System.Windows.Forms.Label()
        Me.Lbl_ItemLocalId = New System.Windows.Forms.Label()
        Me.Txt_ItemLocalId = New System.Windows.Forms.Label()
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox()
        Me.Txt_LineRemarks = New System.Windows.Forms.TextBox()
        Me.Lbl_LineRemarks = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Serial = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Tag = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Tag = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_GroupName = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_GroupName = New System.Windows.Forms.Label()
        Me.Txt_GroupTag = New System.Windows.Forms.TextBox()
        Me.Lbl_GroupTag = New System.Windows.Forms.Label()
        Me.Lbl_QtyIMEI = New System.Windows.Forms.Label()
        Me.Cmb_QtyIMEI = New System.Windows.Forms.ComboBox()
        Me.Tlp_job1_d = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_JobQty2 = New System.Windows.Forms.Label()
        Me.Txt_JobQty4 = New System.Windows.Forms.Label()
        Me.Lbl_JobQty2 = New System.Windows.Forms.Label()
        Me.Lbl_JobQty4 = New System.Windows.Forms.Label()
        Me.Lbl_JobQty = New System.Windows.Forms.Label()
        Me.Lbl_JobId = New System.Windows.Forms.Label()
        Me.Lbl_JobQtyBal = New System.Windows.Forms.Label()
        Me.Lbl_JobQtyChecked = New System.Windows.Forms.Label()
        Me.Lbl_JobName = New System.Windows.Forms.Label()
        Me.Txt_JobId = New System.Windows.Forms.Label()
        Me.Txt_JobName = New System.Windows.Forms.Label()
        Me.Txt_JobQty = New System.Windows.Forms.Label()
        Me.Txt_JobQtyChecked = New System.Windows.Forms.Label()
        Me.Txt_JobQtyBal = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_AgainstVoucher = New slcMultiCombo.slcMultiCombo()
        Me.cmb_AgainstVoucher = New System.Windows.Forms.ComboBox()
        Me.Lbl_AgainstVoucher1 = New System.Windows.Forms.Label()
        Me.Lbl_AgainstVoucher0 = New System.Windows.Forms.Label()
        Me.Lbl_JobDetail = New System.Windows.Forms.Label()
        Me.Lbl_Contract = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Contract = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_TransType = New System.Windows.Forms.Label()
        Me.Cmb_TransType = New System.Windows.Forms.ComboBox()
        Me.SlcMultiCombo_Order = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Order = New System.Windows.Forms.Label()
        Me.Lbl_ToLocation = New System.Windows.Forms.Label()
        Me.Lbl_FromLocation = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Job = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Job = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_FromLocation = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_ToLocation = New slcMultiCombo.slcMultiCombo()
        Me.TLP_QtyRate = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_LineTotalAfterQty4 = New System.Windows.Forms.Label()
        Me.Cmb_RateType = New System.Windows.Forms.ComboBox()
        Me.Lbl_RateType = New System.Windows.Forms.Label()
        Me.Lbl_QtyType = New System.Windows.Forms.Label()
        Me.Lbl_Saving = New System.Windows.Forms.Label()
        Me.Txt_Saving = New System.Windows.Forms.TextBox()
        Me.Txt_RateMax = New System.Windows.Forms.TextBox()
        Me.Lbl_RateMax = New System.Windows.Forms.Label()
        Me.Txt_LastRate = New System.Windows.Forms.Label()
        Me.Cmb_DiscOnRate = New System.Windows.Forms.ComboBox()
        Me.Txt_DiscOnRate = New System.Windows.Forms.TextBox()
        Me.Lbl_DiscOnRate = New System.Windows.Forms.Label()
        Me.Lbl_LastRate = New System.Windows.Forms.Label()
        Me.Txt_LastRateDate = New System.Windows.Forms.Label()
        Me.Lbl_AgainstQtyEditable = New System.Windows.Forms.Label()
        Me.Txt_UnitTotalQtyEditable = New System.Windows.Forms.Label()
        Me.Lbl_TotalQtyEditable = New System.Windows.Forms.Label()
        Me.Txt_UnitAgainstQtyEditable = New System.Windows.Forms.Label()
        Me.Txt_AgainstQtyEditable = New System.Windows.Forms.Label()
        Me.Lbl_RaisePercentEditable = New System.Windows.Forms.Label()
        Me.Txt_TotalQtyEditable = New System.Windows.Forms.Label()
        Me.Lbl_RaiseValueEditable = New System.Windows.Forms.Label()
        Me.Txt_RaisePercentEditable = New System.Windows.Forms.TextBox()
        Me.Txt_RaiseQtyEditable = New System.Windows.Forms.TextBox()
        Me.Cmb_UnitRaiseEditable = New System.Windows.Forms.ComboBox()
        Me.Lbl_WastagePercentEditable = New System.Windows.Forms.Label()
        Me.Cmb_UnitWastageEditable = New System.Windows.Forms.ComboBox()
        Me.Txt_WastageQtyEditable = New System.Windows.Forms.TextBox()
        Me.Lbl_WastageValueEditable = New System.Windows.Forms.Label()
        Me.Txt_WastagePercent = New System.Windows.Forms.Label()
        Me.Lbl_WastagePercent = New System.Windows.Forms.Label()
        Me.Txt_UnitWastage = New System.Windows.Forms.Label()
        Me.Txt_WastageQty = New System.Windows.Forms.Label()
        Me.Cmb_UnitAgainstQty = New System.Windows.Forms.ComboBox()
        Me.Txt_AgainstQty = New System.Windows.Forms.TextBox()
        Me.Lbl_WastageValue = New System.Windows.Forms.Label()
        Me.Lbl_AgainstQty = New System.Windows.Forms.Label()
        Me.Txt_BalQtySerial = New System.Windows.Forms.Label()
        Me.Lbl_BalQtySerial = New System.Windows.Forms.Label()
        Me.Cmb_UnitSaleRate = New System.Windows.Forms.ComboBox()
        Me.Txt_SaleRate = New System.Windows.Forms.TextBox()
        Me.Lbl_SaleRate = New System.Windows.Forms.Label()
        Me.Lbl_CostRate = New System.Windows.Forms.Label()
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
        Me.Txt_WastagePercentEditable = New System.Windows.Forms.TextBox()
        Me.Cmb_UnitRate = New System.Windows.Forms.ComboBox()
        Me.Lbl_QtyForConversion = New System.Windows.Forms.Label()
        Me.Txt_QtyForConversion = New System.Windows.Forms.TextBox()
        Me.Cmb_UnitForConversion = New System.Windows.Forms.ComboBox()
        Me.Txt_Qty2 = New System.Windows.Forms.TextBox()
        Me.Lbl_qty2 = New System.Windows.Forms.Label()
        Me.Txt_Qty4 = New System.Windows.Forms.TextBox()
        Me.Lbl_Qty4 = New System.Windows.Forms.Label()
        Me.Lbl_qty3 = New System.Windows.Forms.Label()
        Me.Txt_Qty3 = New System.Windows.Forms.TextBox()
        Me.Txt_LineTotalAfterQty4 = New System.Windows.Forms.Label()
        Me.Txt_QtyForConvXqty4 = New System.Windows.Forms.Label()
        Me.Lbl_QtyForConvXqty4 = New System.Windows.Forms.Label()
        Me.Lbl_QtyxQty4 = New System.Windows.Forms.Label()
        Me.Txt_QtyxQty4 = New System.Windows.Forms.Label()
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
        Me.Txt_DiscPerPc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_TaxByWeightValue = New System.Windows.Forms.Label()
        Me.Txt_Shipment = New System.Windows.Forms.TextBox()
        Me.Tlp_PackingWeight = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Item_0 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Job1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Job2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Job2Detail = New System.Windows.Forms.Label()
        Me.Tlp_job2_d = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Job2Qty2 = New System.Windows.Forms.Label()
        Me.Txt_Job2Qty4 = New System.Windows.Forms.Label()
        Me.Lbl_Job2Qty2 = New System.Windows.Forms.Label()
        Me.Lbl_Job2Qty4 = New System.Windows.Forms.Label()
        Me.Lbl_Job2Qty = New System.Windows.Forms.Label()
        Me.Lbl_Job2Id = New System.Windows.Forms.Label()
        Me.Lbl_Job2QtyBal = New System.Windows.Forms.Label()
        Me.Lbl_Job2QtyChecked = New System.Windows.Forms.Label()
        Me.Lbl_Job2Name = New System.Windows.Forms.Label()
        Me.Txt_Job2Id = New System.Windows.Forms.Label()
        Me.Txt_Job2Name = New System.Windows.Forms.Label()
        Me.Txt_Job2Qty = New System.Windows.Forms.Label()
        Me.Txt_Job2QtyChecked = New System.Windows.Forms.Label()
        Me.Txt_Job2QtyBal = New System.Windows.Forms.Label()
        Me.Lbl_Against2Voucher0 = New System.Windows.Forms.Label()
        Me.Lbl_Against2Voucher1 = New System.Windows.Forms.Label()
        Me.Lbl_Job2 = New System.Windows.Forms.Label()
        Me.cmb_Against2Voucher = New System.Windows.Forms.ComboBox()
        Me.SlcMultiCombo_Against2Voucher = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Job2 = New slcMultiCombo.slcMultiCombo()
        Me.Panel_Serial = New System.Windows.Forms.Panel()
        Me.Tb_Serial = New System.Windows.Forms.ToolStrip()
        Me.Tb_SerialAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SerialDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SerialEdit = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Serial = New System.Windows.Forms.DataGridView()
        Me.Lbl_HeadingSerial = New System.Windows.Forms.Label()
        Me.Panel_Pics = New System.Windows.Forms.Panel()
        Me.Pic_Pics = New System.Windows.Forms.PictureBox()
        Me.Grd_Pics = New System.Windows.Forms.DataGridView()
        Me.Lbl_Pics = New System.Windows.Forms.Label()
        Me.Panel_StockInHand = New System.Windows.Forms.Panel()
        Me.Grd_StockInHand = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel_StockPending = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Grd_StockInTransit_M = New System.Windows.Forms.DataGridView()
        Me.Grd_StockInTransit_D = New System.Windows.Forms.DataGridView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CachedDsr_AgingAccounts_DaySegments_Summary_Auto1 = New DORNEMEX.CachedDsr_AgingAccounts_DaySegments_Summary_Auto()
        Me.CachedDsr_AgingAccounts_DaySegments1 = New DORNEMEX.CachedDsr_AgingAccounts_DaySegments()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TLP_Item.SuspendLayout()
        Me.Tlp_job1_d.SuspendLayout()
        Me.TLP_QtyRate.SuspendLayout()
        Me.Panel_SaveCancel.SuspendLayout()
        CType(Me.Grd_RecentTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Totals.SuspendLayout()
        Me.Tlp_PackingWeight.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_Item_0.SuspendLayout()
        Me.Tlp_Job1.SuspendLayout()
        Me.Tlp_Job2.SuspendLayout()
        Me.Tlp_job2_d.SuspendLayout()
        Me.Panel_Serial.SuspendLayout()
        Me.Tb_Serial.SuspendLayout()
        CType(Me.Grd_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Pics.SuspendLayout()
        CType(Me.Pic_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_StockInHand.SuspendLayout()
        CType(Me.Grd_StockInHand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_StockPending.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Grd_StockInTransit_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_StockInTransit_D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(123, 147)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 5
        '
        'Lbl_Barcode
        '
        Me.Lbl_Barcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Barcode.AutoSize = True
        Me.Lbl_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Barcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Barcode.Location = New System.Drawing.Point(3, 150)
        Me.Lbl_Barcode.Name = "Lbl_Barcode"
        Me.Lbl_Barcode.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Barcode.TabIndex = 117
        Me.Lbl_Barcode.Text = "Barcode"
        '
        'Txt_Qty
        '
        Me.Txt_Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Qty.Location = New System.Drawing.Point(87, 86)
        Me.Txt_Qty.Name = "Txt_Qty"
        Me.Txt_Qty.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Qty.TabIndex = 3
        Me.Txt_Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Qty
        '
        Me.Lbl_Qty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Qty.AutoSize = True
        Me.Lbl_Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Qty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Qty.Location = New System.Drawing.Point(3, 90)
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
        Me.Dt_Expiry.Location = New System.Drawing.Point(123, 225)
        Me.Dt_Expiry.Name = "Dt_Expiry"
        Me.Dt_Expiry.Size = New System.Drawing.Size(138, 22)
        Me.Dt_Expiry.TabIndex = 19
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(3, 332)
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
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(3, 306)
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
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(3, 280)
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
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 254)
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
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 228)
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
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 202)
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
        Me.Txt_TradeOffer.Location = New System.Drawing.Point(133, 29)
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
        Me.Lbl_TaxValue.Location = New System.Drawing.Point(329, 188)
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
        Me.Lbl_TaxPercent.Location = New System.Drawing.Point(158, 188)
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
        Me.Lbl_DiscValue.Location = New System.Drawing.Point(329, 110)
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
        Me.Lbl_DiscPercent.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_DiscPercent.Name = "Lbl_DiscPercent"
        Me.Lbl_DiscPercent.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_DiscPercent.TabIndex = 156
        Me.Lbl_DiscPercent.Text = "Less: Disc."
        Me.Lbl_DiscPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LineTotalAfterTradeOffer
        '
        Me.Txt_LineTotalAfterTradeOffer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterTradeOffer.Location = New System.Drawing.Point(370, 29)
        Me.Txt_LineTotalAfterTradeOffer.Name = "Txt_LineTotalAfterTradeOffer"
        Me.Txt_LineTotalAfterTradeOffer.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterTradeOffer.TabIndex = 154
        Me.Txt_LineTotalAfterTradeOffer.TabStop = False
        Me.Txt_LineTotalAfterTradeOffer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_LineTotalBeforeDiscount
        '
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
        '
        'Lbl_TradeOffer
        '
        Me.Lbl_TradeOffer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TradeOffer.AutoSize = True
        Me.Lbl_TradeOffer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TradeOffer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TradeOffer.Location = New System.Drawing.Point(3, 32)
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
        Me.Cmb_Units.Location = New System.Drawing.Point(169, 86)
        Me.Cmb_Units.Name = "Cmb_Units"
        Me.Cmb_Units.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_Units.TabIndex = 4
        '
        'Txt_LineTotalAfterDiscount
        '
        Me.Txt_LineTotalAfterDiscount.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterDiscount.Location = New System.Drawing.Point(370, 159)
        Me.Txt_LineTotalAfterDiscount.Name = "Txt_LineTotalAfterDiscount"
        Me.Txt_LineTotalAfterDiscount.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterDiscount.TabIndex = 11
        Me.Txt_LineTotalAfterDiscount.TabStop = False
        Me.Txt_LineTotalAfterDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_LineTotalBeforeTax
        '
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
        '
        'Txt_TaxValue
        '
        Me.Txt_TaxValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxValue.Location = New System.Drawing.Point(370, 185)
        Me.Txt_TaxValue.Name = "Txt_TaxValue"
        Me.Txt_TaxValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_TaxValue.TabIndex = 7
        Me.Txt_TaxValue.TabStop = False
        Me.Txt_TaxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_LineTotalAfterWHT
        '
        Me.Txt_LineTotalAfterWHT.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_LineTotalAfterWHT.Location = New System.Drawing.Point(370, 341)
        Me.Txt_LineTotalAfterWHT.Name = "Txt_LineTotalAfterWHT"
        Me.Txt_LineTotalAfterWHT.Size = New System.Drawing.Size(114, 22)
        Me.Txt_LineTotalAfterWHT.TabIndex = 18
        Me.Txt_LineTotalAfterWHT.TabStop = False
        Me.Txt_LineTotalAfterWHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_LineTotalAfterWHT
        '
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
        '
        'Txt_TaxPercent
        '
        Me.Txt_TaxPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TaxPercent.Location = New System.Drawing.Point(258, 185)
        Me.Txt_TaxPercent.Name = "Txt_TaxPercent"
        Me.Txt_TaxPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_TaxPercent.TabIndex = 6
        Me.Txt_TaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_DiscValue
        '
        Me.Txt_DiscValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscValue.Location = New System.Drawing.Point(370, 107)
        Me.Txt_DiscValue.Name = "Txt_DiscValue"
        Me.Txt_DiscValue.Size = New System.Drawing.Size(69, 22)
        Me.Txt_DiscValue.TabIndex = 2
        Me.Txt_DiscValue.TabStop = False
        Me.Txt_DiscValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_DiscPercent
        '
        Me.Txt_DiscPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_DiscPercent.Location = New System.Drawing.Point(258, 107)
        Me.Txt_DiscPercent.Name = "Txt_DiscPercent"
        Me.Txt_DiscPercent.Size = New System.Drawing.Size(47, 22)
        Me.Txt_DiscPercent.TabIndex = 1
        Me.Txt_DiscPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Rate.Location = New System.Drawing.Point(87, 537)
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Rate.TabIndex = 17
        Me.Txt_Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rate.Location = New System.Drawing.Point(3, 541)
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
        Me.Lbl_item.Location = New System.Drawing.Point(3, 176)
        Me.Lbl_item.Name = "Lbl_item"
        Me.Lbl_item.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_item.TabIndex = 66
        Me.Lbl_item.Text = "Item"
        '
        'TLP_Item
        '
        Me.TLP_Item.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TLP_Item.AutoSize = True
        Me.TLP_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Item.ColumnCount = 3
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TLP_Item.Controls.Add(Me.Txt_LineRemarks3, 2, 15)
        Me.TLP_Item.Controls.Add(Me.Lbl_LineRemarks2, 0, 14)
        Me.TLP_Item.Controls.Add(Me.Txt_LineRemarks2, 2, 14)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib2, 2, 9)
        Me.TLP_Item.Controls.Add(Me.Chk_Attrib5, 1, 12)
        Me.TLP_Item.Controls.Add(Me.Chk_Serial, 1, 7)
        Me.TLP_Item.Controls.Add(Me.Chk_Attrib4, 1, 11)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_ItemHead, 2, 3)
        Me.TLP_Item.Controls.Add(Me.Chk_Attrib3, 1, 10)
        Me.TLP_Item.Controls.Add(Me.Lbl_LineRemarks3, 0, 15)
        Me.TLP_Item.Controls.Add(Me.Chk_Attrib2, 1, 9)
        Me.TLP_Item.Controls.Add(Me.Lbl_ItemHead, 0, 3)
        Me.TLP_Item.Controls.Add(Me.Chk_Attrib1, 1, 8)
        Me.TLP_Item.Controls.Add(Me.Label9, 0, 4)
        Me.TLP_Item.Controls.Add(Me.Label8, 0, 2)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_ItemCategories, 2, 2)
        Me.TLP_Item.Controls.Add(Me.Txt_CategoryItemId, 2, 4)
        Me.TLP_Item.Controls.Add(Me.Txt_Serial2, 2, 0)
        Me.TLP_Item.Controls.Add(Me.Lbl_Serial2, 0, 0)
        Me.TLP_Item.Controls.Add(Me.Lbl_ItemLocalId, 0, 1)
        Me.TLP_Item.Controls.Add(Me.Txt_ItemLocalId, 2, 1)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib5, 2, 12)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib4, 2, 11)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib3, 2, 10)
        Me.TLP_Item.Controls.Add(Me.Txt_LineRemarks, 2, 13)
        Me.TLP_Item.Controls.Add(Me.Lbl_LineRemarks, 0, 13)
        Me.TLP_Item.Controls.Add(Me.Lbl_Barcode, 0, 5)
        Me.TLP_Item.Controls.Add(Me.Lbl_item, 0, 6)
        Me.TLP_Item.Controls.Add(Me.Lbl_Serial, 0, 7)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib1, 0, 8)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib2, 0, 9)
        Me.TLP_Item.Controls.Add(Me.Dt_Expiry, 2, 8)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Serial, 2, 7)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib3, 0, 10)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib4, 0, 11)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib5, 0, 12)
        Me.TLP_Item.Controls.Add(Me.Txt_Barcode, 2, 5)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Item, 2, 6)
        Me.TLP_Item.Location = New System.Drawing.Point(410, 0)
        Me.TLP_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Item.Name = "TLP_Item"
        Me.TLP_Item.RowCount = 16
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
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Item.Size = New System.Drawing.Size(410, 508)
        Me.TLP_Item.TabIndex = 3
        '
        'Txt_LineRemarks3
        '
        Me.Txt_LineRemarks3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LineRemarks3.Location = New System.Drawing.Point(123, 459)
        Me.Txt_LineRemarks3.Multiline = True
        Me.Txt_LineRemarks3.Name = "Txt_LineRemarks3"
        Me.Txt_LineRemarks3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_LineRemarks3.Size = New System.Drawing.Size(277, 46)
        Me.Txt_LineRemarks3.TabIndex = 30
        '
        'Lbl_LineRemarks2
        '
        Me.Lbl_LineRemarks2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineRemarks2.AutoSize = True
        Me.Lbl_LineRemarks2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LineRemarks2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineRemarks2.Location = New System.Drawing.Point(3, 423)
        Me.Lbl_LineRemarks2.Name = "Lbl_LineRemarks2"
        Me.Lbl_LineRemarks2.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_LineRemarks2.TabIndex = 218
        Me.Lbl_LineRemarks2.Text = "Remarks"
        '
        'Txt_LineRemarks2
        '
        Me.Txt_LineRemarks2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LineRemarks2.Location = New System.Drawing.Point(123, 407)
        Me.Txt_LineRemarks2.Multiline = True
        Me.Txt_LineRemarks2.Name = "Txt_LineRemarks2"
        Me.Txt_LineRemarks2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_LineRemarks2.Size = New System.Drawing.Size(277, 46)
        Me.Txt_LineRemarks2.TabIndex = 29
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(123, 251)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib2.Sorted = True
        Me.Cmb_Attrib2.TabIndex = 21
        Me.Cmb_Attrib2.Visible = False
        '
        'Chk_Attrib5
        '
        Me.Chk_Attrib5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_Attrib5.AutoSize = True
        Me.Chk_Attrib5.Checked = True
        Me.Chk_Attrib5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Attrib5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Attrib5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Attrib5.Location = New System.Drawing.Point(105, 329)
        Me.Chk_Attrib5.Name = "Chk_Attrib5"
        Me.Chk_Attrib5.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Attrib5.TabIndex = 26
        Me.Chk_Attrib5.UseVisualStyleBackColor = True
        '
        'Chk_Serial
        '
        Me.Chk_Serial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_Serial.AutoSize = True
        Me.Chk_Serial.Checked = True
        Me.Chk_Serial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Serial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Serial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Serial.Location = New System.Drawing.Point(105, 199)
        Me.Chk_Serial.Name = "Chk_Serial"
        Me.Chk_Serial.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Serial.TabIndex = 16
        Me.Chk_Serial.UseVisualStyleBackColor = True
        '
        'Chk_Attrib4
        '
        Me.Chk_Attrib4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_Attrib4.AutoSize = True
        Me.Chk_Attrib4.Checked = True
        Me.Chk_Attrib4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Attrib4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Attrib4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Attrib4.Location = New System.Drawing.Point(105, 303)
        Me.Chk_Attrib4.Name = "Chk_Attrib4"
        Me.Chk_Attrib4.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Attrib4.TabIndex = 24
        Me.Chk_Attrib4.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_ItemHead
        '
        Me.SlcMultiCombo_ItemHead.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemHead.Location = New System.Drawing.Point(123, 95)
        Me.SlcMultiCombo_ItemHead.MyId = ""
        Me.SlcMultiCombo_ItemHead.MyText = ""
        Me.SlcMultiCombo_ItemHead.Name = "SlcMultiCombo_ItemHead"
        Me.SlcMultiCombo_ItemHead.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemHead.TabIndex = 3
        '
        'Chk_Attrib3
        '
        Me.Chk_Attrib3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_Attrib3.AutoSize = True
        Me.Chk_Attrib3.Checked = True
        Me.Chk_Attrib3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Attrib3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
