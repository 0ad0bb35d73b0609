Partial Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ShipmentCollection))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Tb_Main = New System.Windows.Forms.ToolStrip
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox
        Me.tb_Close = New System.Windows.Forms.ToolStripButton
        Me.Lbl_PartyFind = New System.Windows.Forms.Label
        Me.Txt_Remarks = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label52 = New System.Windows.Forms.Label
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Dt_From = New System.Windows.Forms.DateTimePicker
        Me.Dt_To = New System.Windows.Forms.DateTimePicker
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Label57 = New System.Windows.Forms.Label
        Me.Txt_IdFrom = New System.Windows.Forms.TextBox
        Me.Txt_IdTo = New System.Windows.Forms.TextBox
        Me.Txt_CourierTrackingIdFind = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierWeightTo = New System.Windows.Forms.TextBox
        Me.Txt_CourierWeightFrom = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Cmb_WeightDiffFind = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Cmb_CourierCompanySentViaFind = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Txt_ConsigneeNameFind = New System.Windows.Forms.TextBox
        Me.SlcMultiCombo_ShipperFind = New slcMultiCombo.slcMultiCombo
        Me.Label34 = New System.Windows.Forms.Label
        Me.Txt_ConsigneePhoneFind = New System.Windows.Forms.TextBox
        Me.Txt_PacketIdFind = New System.Windows.Forms.TextBox
        Me.Cmd_PrintResults = New System.Windows.Forms.Button
        Me.Cmd_ShowResults = New System.Windows.Forms.Button
        Me.Tab_Setup = New System.Windows.Forms.TabPage
        Me.Grd_Setup = New System.Windows.Forms.DataGridView
        Me.Label9 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_Shipper = New slcMultiCombo.slcMultiCombo
        Me.Grd_Results = New System.Windows.Forms.DataGridView
        Me.Dt_TransDate = New System.Windows.Forms.DateTimePicker
        Me.Lbl_Party = New System.Windows.Forms.Label
        Me.Txt_Id = New System.Windows.Forms.TextBox
        Me.Cmb_ShipmentType = New System.Windows.Forms.ComboBox
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip
        Me.Move_First = New System.Windows.Forms.ToolStripButton
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton
        Me.Move_Next = New System.Windows.Forms.ToolStripButton
        Me.Move_Last = New System.Windows.Forms.ToolStripButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Txt_ShipperName = New System.Windows.Forms.TextBox
        Me.Lbl_HotelAmount = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Tb_ImportFromExcel = New System.Windows.Forms.ToolStripButton
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton
        Me.Tb_find = New System.Windows.Forms.ToolStripButton
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.Tb_AutoAddSave = New System.Windows.Forms.ToolStripButton
        Me.tb_Upload = New System.Windows.Forms.ToolStripButton
        Me.Tb_UpdateDeliveryStatus = New System.Windows.Forms.ToolStripButton
        Me.Tb_Whatsapp = New System.Windows.Forms.ToolStripButton
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button
        Me.Lbl_FormCaption = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cmb_Company = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox
        Me.Tab_Main = New System.Windows.Forms.TabControl
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel
        Me.Cmb_CourierCompanySentVia = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_ShipperCNIC = New System.Windows.Forms.TextBox
        Me.Txt_ShipperProvince = New System.Windows.Forms.Label
        Me.Txt_ShipperPhone = New System.Windows.Forms.TextBox
        Me.Txt_ShipperAddress = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Txt_ShipperEmail = New System.Windows.Forms.TextBox
        Me.SlcMultiCombo_ShipperCity = New slcMultiCombo.slcMultiCombo
        Me.Label58 = New System.Windows.Forms.Label
        Me.Lbl_TravelAgent = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_ConsigneeAddress = New System.Windows.Forms.TextBox
        Me.SlcMultiCombo_ConsigneeCity = New slcMultiCombo.slcMultiCombo
        Me.Txt_ConsigneePhone2 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_ConsigneeCountry = New slcMultiCombo.slcMultiCombo
        Me.Txt_ConsigneeProvince = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Txt_ConsigneePhone = New System.Windows.Forms.TextBox
        Me.Txt_ConsigneeEmail = New System.Windows.Forms.TextBox
        Me.Txt_ConsigneeName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierDeliveryCharges = New System.Windows.Forms.TextBox
        Me.Txt_CourierTrackingId = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Txt_CourierWeight = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_ShipperBalance = New System.Windows.Forms.TextBox
        Me.Txt_ShipperBalanceDebitCredit = New System.Windows.Forms.Label
        Me.Txt_ShipperTotalCharges = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierPickupCount = New System.Windows.Forms.TextBox
        Me.Txt_CourierPerPickupRate = New System.Windows.Forms.TextBox
        Me.Txt_CourierPickupAmount = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_Pieces = New System.Windows.Forms.TextBox
        Me.Txt_CourierStandardCharges = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierTaxValue = New System.Windows.Forms.TextBox
        Me.Txt_CourierTaxPercent = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Txt_ProductDescription = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Txt_BookedPacketWeight = New System.Windows.Forms.TextBox
        Me.Txt_BookedPacketCollectAmount = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Txt_PacketId = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Txt_CourierPackingCharges = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierWtDiff = New System.Windows.Forms.TextBox
        Me.Txt_CourierWtShortExcess = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label70 = New System.Windows.Forms.Label
        Me.Tlp_Cost = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierCharges01 = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges01_Charged = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges01_Diff = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierChargesTotal = New System.Windows.Forms.TextBox
        Me.Txt_CourierChargesTotal_Charged = New System.Windows.Forms.TextBox
        Me.Txt_CourierChargesTotal_Diff = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierCharges04_Charged = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges04 = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges04_Diff = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierCharges03_Charged = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges03_Diff = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges03 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierCharges02_Charged = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges02_Diff = New System.Windows.Forms.TextBox
        Me.Txt_CourierCharges02 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_CourierBalance = New System.Windows.Forms.TextBox
        Me.Txt_CourierBalanceDebitCredit = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label63 = New System.Windows.Forms.Label
        Me.Cmd_receipt_slip_link = New System.Windows.Forms.Button
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_receipt_invoice_cheque_no = New System.Windows.Forms.Label
        Me.txt_receipt_invoice_cheque_date = New System.Windows.Forms.Label
        Me.txt_receipt_payment_method = New System.Windows.Forms.Label
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel
        Me.txt_receipt_status = New System.Windows.Forms.Label
        Me.txt_receipt_message = New System.Windows.Forms.Label
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Txt_TrackingDetail = New System.Windows.Forms.Label
        Me.Txt_DeliveryStatus = New System.Windows.Forms.Label
        Me.tlp_OurInvoice = New System.Windows.Forms.TableLayoutPanel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Txt_OurInvoiceDated = New System.Windows.Forms.Label
        Me.Txt_OurInvoiceNo = New System.Windows.Forms.Label
        Me.Tab_mainList = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.Tlp_DelStatus = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_DelStatus = New System.Windows.Forms.Label
        Me.SlcMultiCombo_DelStatus = New slcMultiCombo.slcMultiCombo
        Me.Pic_DelStatus = New System.Windows.Forms.PictureBox
        Me.Tlp_DelStatus_n = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_DelStatus_n = New System.Windows.Forms.Label
        Me.Txt_DelStatus_n = New System.Windows.Forms.TextBox
        Me.Lst_DelStatus_n = New System.Windows.Forms.CheckedListBox
        Me.Pic_DelStatus_n = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Label45 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_ChqNo = New slcMultiCombo.slcMultiCombo
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel
        Me.Cmb_ChqRcvdFromCourier = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel_DeliveryStatus = New System.Windows.Forms.Panel
        Me.Cmb_ChangeDeliveryStatus = New System.Windows.Forms.ComboBox
        Me.Lbl_DeliveryStatus = New System.Windows.Forms.Label
        Me.Tb_ChangeDeliveryStatus = New System.Windows.Forms.ToolStrip
        Me.Tb_ChangeDeliveryStatusCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_ChangeDeliveryStatusOK = New System.Windows.Forms.ToolStripButton
        Me.Panel_ShipmentType = New System.Windows.Forms.Panel
        Me.Cmb_ChangeShipmentType = New System.Windows.Forms.ComboBox
        Me.Lbl_ChangeShipmentType = New System.Windows.Forms.Label
        Me.Tb_ChangeShipmentType = New System.Windows.Forms.ToolStrip
        Me.Tb_ChangeShipmentTypeCancel = New System.Windows.Forms.ToolStripButton
        Me.Tb_ChangeShipmentTypeOK = New System.Windows.Forms.ToolStripButton
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Tb_SelectedUpload = New System.Windows.Forms.ToolStripButton
        Me.tb_actionPrintSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_SelectedWhatsApp = New System.Windows.Forms.ToolStripButton
        Me.Tb_SelectedAutoUpdateDeliveryStatus = New System.Windows.Forms.ToolStripButton
        Me.Tb_ChangeSelectedDeliveryStatus = New System.Windows.Forms.ToolStripButton
        Me.Tb_SelectedUpdateCourierChq = New System.Windows.Forms.ToolStripButton
        Me.tb_actionPrintDataSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_ChangeSelectedShipment = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionMakeInvoiceSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionWAInvoiceSelected = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionPrintInvoiceSelected = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Tb_Main.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Navigation.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Tlp_Cost.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.tlp_OurInvoice.SuspendLayout()
        Me.Tab_mainList.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Tlp_DelStatus.SuspendLayout()
        CType(Me.Pic_DelStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_DelStatus_n.SuspendLayout()
        CType(Me.Pic_DelStatus_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.Panel_DeliveryStatus.SuspendLayout()
        Me.Tb_ChangeDeliveryStatus.SuspendLayout()
        Me.Panel_ShipmentType.SuspendLayout()
        Me.Tb_ChangeShipmentType.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1838, 0)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(110, 37)
        Me.Tb_Main.TabIndex = 13074
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 33)
        '
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.AutoSize = False
        Me.tb_Close.AutoToolTip = False
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Size = New System.Drawing.Size(102, 30)
        Me.tb_Close.Text = "&Close"
        '
        'Lbl_PartyFind
        '
        Me.Lbl_PartyFind.AutoSize = True
        Me.Lbl_PartyFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PartyFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyFind.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_PartyFind.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_PartyFind.Name = "Lbl_PartyFind"
        Me.Lbl_PartyFind.Size = New System.Drawing.Size(89, 20)
        Me.Lbl_PartyFind.TabIndex = 228
        Me.Lbl_PartyFind.Text = "Shipper A/C"
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(184, 3)
        Me.Txt_Remarks.MaxLength = 250
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(283, 61)
        Me.Txt_Remarks.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label16.Location = New System.Drawing.Point(3, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 20)
        Me.Label16.TabIndex = 13019
        Me.Label16.Text = "Consignee Name"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.Label52, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel9, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel8, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_CourierTrackingIdFind, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel7, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_WeightDiffFind, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label43, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_CourierCompanySentViaFind, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label53, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label51, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label44, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_PartyFind, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_ConsigneeNameFind, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_ShipperFind, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label34, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_ConsigneePhoneFind, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_PacketIdFind, 1, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 12
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(416, 347)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label52.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label52.Location = New System.Drawing.Point(3, 241)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(88, 20)
        Me.Label52.TabIndex = 13045
        Me.Label52.Text = "Weight Diff."
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel9.ColumnCount = 3
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.Controls.Add(Me.Label13, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Dt_From, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Dt_To, 2, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(133, 42)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(280, 33)
        Me.TableLayoutPanel9.TabIndex = 1
        Me.TableLayoutPanel9.TabStop = True
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label13.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label13.Location = New System.Drawing.Point(130, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 20)
        Me.Label13.TabIndex = 13019
        Me.Label13.Text = "~"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(3, 3)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(121, 25)
        Me.Dt_From.TabIndex = 0
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(158, 3)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 25)
        Me.Dt_To.TabIndex = 1
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 104.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label57, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Txt_IdFrom, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Txt_IdTo, 2, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(133, 3)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(227, 33)
        Me.TableLayoutPanel8.TabIndex = 0
        Me.TableLayoutPanel8.TabStop = True
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label57.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label57.Location = New System.Drawing.Point(98, 6)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(19, 20)
        Me.Label57.TabIndex = 13019
        Me.Label57.Text = "~"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_IdFrom
        '
        Me.Txt_IdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdFrom.Location = New System.Drawing.Point(3, 3)
        Me.Txt_IdFrom.Name = "Txt_IdFrom"
        Me.Txt_IdFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdFrom.TabIndex = 0
        '
        'Txt_IdTo
        '
        Me.Txt_IdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdTo.Location = New System.Drawing.Point(126, 3)
        Me.Txt_IdTo.Name = "Txt_IdTo"
        Me.Txt_IdTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdTo.TabIndex = 1
        '
        'Txt_CourierTrackingIdFind
        '
        Me.Txt_CourierTrackingIdFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_CourierTrackingIdFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_CourierTrackingIdFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_CourierTrackingIdFind.Location = New System.Drawing.Point(133, 317)
        Me.Txt_CourierTrackingIdFind.Name = "Txt_CourierTrackingIdFind"
        Me.Txt_CourierTrackingIdFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_CourierTrackingIdFind.TabIndex = 14
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 104.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Txt_CourierWeightTo, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Txt_CourierWeightFrom, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label55, 1, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(133, 244)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(227, 33)
        Me.TableLayoutPanel7.TabIndex = 13
        Me.TableLayoutPanel7.TabStop = True
        '
        'Txt_CourierWeightTo
        '
        Me.Txt_CourierWeightTo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierWeightTo.Location = New System.Drawing.Point(126, 3)
        Me.Txt_CourierWeightTo.MaxLength = 250
        Me.Txt_CourierWeightTo.Name = "Txt_CourierWeightTo"
        Me.Txt_CourierWeightTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierWeightTo.TabIndex = 1
        Me.Txt_CourierWeightTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_CourierWeightFrom
        '
        Me.Txt_CourierWeightFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CourierWeightFrom.Location = New System.Drawing.Point(3, 3)
        Me.Txt_CourierWeightFrom.MaxLength = 250
        Me.Txt_CourierWeightFrom.Name = "Txt_CourierWeightFrom"
        Me.Txt_CourierWeightFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_CourierWeightFrom.TabIndex = 0
        Me.Txt_CourierWeightFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label55.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label55.Location = New System.Drawing.Point(98, 6)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(19, 20)
        Me.Label55.TabIndex = 13019
        Me.Label55.Text = "~"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_WeightDiffFind
        '
        Me.Cmb_WeightDiffFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_WeightDiffFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_WeightDiffFind.FormattingEnabled = True
        Me.Cmb_WeightDiffFind.Items.AddRange(New Object() {"-ALL-", "Negative", "Positive"})
        Me.Cmb_WeightDiffFind.Location = New System.Drawing.Point(133, 283)
        Me.Cmb_WeightDiffFind.Name = "Cmb_WeightDiffFind"
        Me.Cmb_WeightDiffFind.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_WeightDiffFind.TabIndex = 242
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label43.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label43.Location = New System.Drawing.Point(3, 280)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 20)
        Me.Label43.TabIndex = 13046
        Me.Label43.Text = "Weight Diff."
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(3, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 20)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "Dated"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_CourierCompanySentViaFind
        '
        Me.Cmb_CourierCompanySentViaFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CourierCompanySentViaFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CourierCompanySentViaFind.FormattingEnabled = True
        Me.Cmb_CourierCompanySentViaFind.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_CourierCompanySentViaFind.Location = New System.Drawing.Point(133, 210)
        Me.Cmb_CourierCompanySentViaFind.Name = "Cmb_CourierCompanySentViaFind"
        Me.Cmb_CourierCompanySentViaFind.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_CourierCompanySentViaFind.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 20)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "Id."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label53.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label53.Location = New System.Drawing.Point(3, 314)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(116, 20)
        Me.Label53.TabIndex = 13044
        Me.Label53.Text = "Courier Tracking"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label51.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label51.Location = New System.Drawing.Point(3, 207)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(124, 20)
        Me.Label51.TabIndex = 13044
        Me.Label51.Text = "Courier Company"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label44.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label44.Location = New System.Drawing.Point(3, 174)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(71, 20)
        Me.Label44.TabIndex = 13041
        Me.Label44.Text = "Packet Id."
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ConsigneeNameFind
        '
        Me.Txt_ConsigneeNameFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_ConsigneeNameFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_ConsigneeNameFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_ConsigneeNameFind.Location = New System.Drawing.Point(133, 113)
        Me.Txt_ConsigneeNameFind.Name = "Txt_ConsigneeNameFind"
        Me.Txt_ConsigneeNameFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_ConsigneeNameFind.TabIndex = 3
        '
        'SlcMultiCombo_ShipperFind
        '
        Me.SlcMultiCombo_ShipperFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ShipperFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ShipperFind.Location = New System.Drawing.Point(133, 82)
        Me.SlcMultiCombo_ShipperFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ShipperFind.MyId = ""
        Me.SlcMultiCombo_ShipperFind.MyText = ""
        Me.SlcMultiCombo_ShipperFind.Name = "SlcMultiCombo_ShipperFind"
        Me.SlcMultiCombo_ShipperFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ShipperFind.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label34.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label34.Location = New System.Drawing.Point(3, 142)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(123, 20)
        Me.Label34.TabIndex = 13039
        Me.Label34.Text = "Consignee Phone"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ConsigneePhoneFind
        '
        Me.Txt_ConsigneePhoneFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_ConsigneePhoneFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_ConsigneePhoneFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_ConsigneePhoneFind.Location = New System.Drawing.Point(133, 145)
        Me.Txt_ConsigneePhoneFind.Name = "Txt_ConsigneePhoneFind"
        Me.Txt_ConsigneePhoneFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_ConsigneePhoneFind.TabIndex = 4
        '
        'Txt_PacketIdFind
        '
        Me.Txt_PacketIdFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_PacketIdFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_PacketIdFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_PacketIdFind.Location = New System.Drawing.Point(133, 177)
        Me.Txt_PacketIdFind.Name = "Txt_PacketIdFind"
        Me.Txt_PacketIdFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_PacketIdFind.TabIndex = 9
        '
        'Cmd_PrintResults
        '
        Me.Cmd_PrintResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintResults.AutoSize = True
        Me.Cmd_PrintResults.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_PrintResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintResults.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintResults.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PrintResults.Location = New System.Drawing.Point(136, 3)
        Me.Cmd_PrintResults.Name = "Cmd_PrintResults"
        Me.Cmd_PrintResults.Size = New System.Drawing.Size(127, 32)
        Me.Cmd_PrintResults.TabIndex = 17
        Me.Cmd_PrintResults.Text = "Print Results"
        Me.Cmd_PrintResults.UseVisualStyleBackColor = False
        Me.Cmd_PrintResults.Visible = False
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 16
        Me.Cmd_ShowResults.Text = "Show &Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1932, 840)
        Me.Tab_Setup.TabIndex = 6
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1926, 834)
        Me.Grd_Setup.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(3, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 20)
        Me.Label9.TabIndex = 13017
        Me.Label9.Text = "Shipper's Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Shipper
        '
        Me.SlcMultiCombo_Shipper.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Shipper.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Shipper.Location = New System.Drawing.Point(173, 4)
        Me.SlcMultiCombo_Shipper.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Shipper.MyId = ""
        Me.SlcMultiCombo_Shipper.MyText = ""
        Me.SlcMultiCombo_Shipper.Name = "SlcMultiCombo_Shipper"
        Me.SlcMultiCombo_Shipper.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Shipper.TabIndex = 1
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeRows = False
        Me.Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
