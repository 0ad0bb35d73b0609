Partial Class Frm_Tender
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Tender))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Txt_ItemDetailFind = New System.Windows.Forms.TextBox()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_IdTo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_IdFrom = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Tb_PicsDelete = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Cmd_ShowPartyHistory = New System.Windows.Forms.Button()
        Me.Lbl_PartyHistory = New System.Windows.Forms.Label()
        Me.Grd_PartyHistory = New System.Windows.Forms.DataGridView()
        Me.Tb_PicsAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDownload = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_PartyNameAddressStatus = New System.Windows.Forms.Label()
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Tb_Pics = New System.Windows.Forms.ToolStrip()
        Me.Panel_Pics = New System.Windows.Forms.Panel()
        Me.Grd_Pics = New System.Windows.Forms.DataGridView()
        Me.Lbl_Pics = New System.Windows.Forms.Label()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Txt_TenderNo = New System.Windows.Forms.TextBox()
        Me.Dt_Tender = New System.Windows.Forms.DateTimePicker()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Txt_ItemDetail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_ContactPerson = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_EstiCost = New System.Windows.Forms.TextBox()
        Me.Cmb_EstiCost = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_EstiFreight = New System.Windows.Forms.TextBox()
        Me.Cmb_EstiFreight = New System.Windows.Forms.ComboBox()
        Me.Txt_EstiFreightPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_ForexRate = New System.Windows.Forms.TextBox()
        Me.Cmb_ForexRate = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Txt_CF_Forex_Currency = New System.Windows.Forms.Label()
        Me.Txt_CF_Forex = New System.Windows.Forms.Label()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Txt_CF_Local_Currency = New System.Windows.Forms.Label()
        Me.Txt_CF_Local = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_CustomValuation = New System.Windows.Forms.TextBox()
        Me.Cmb_CustomValuation = New System.Windows.Forms.ComboBox()
        Me.Txt_CustomValuationPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_CustomTariffCode = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_CustomDuty = New System.Windows.Forms.ComboBox()
        Me.Txt_CustomDuty = New System.Windows.Forms.TextBox()
        Me.Txt_CustomDutyPercent = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_SalesTax = New System.Windows.Forms.ComboBox()
        Me.Txt_SalesTax = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_SalesTaxPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ACD = New System.Windows.Forms.ComboBox()
        Me.Txt_ACD = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Txt_ACDpercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_RegDuty = New System.Windows.Forms.ComboBox()
        Me.Txt_RegDuty = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txt_RegDutyPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_IncomeTax = New System.Windows.Forms.ComboBox()
        Me.Txt_IncomeTax = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_IncomeTaxPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_AddSalesTax = New System.Windows.Forms.ComboBox()
        Me.Txt_AddSalesTax = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Txt_AddSalesTaxPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_CustomClearing = New System.Windows.Forms.ComboBox()
        Me.Txt_CustomClearing = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_CustomClearingPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_LandedCost_Currency = New System.Windows.Forms.Label()
        Me.Txt_LandedCost = New System.Windows.Forms.Label()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txt_LandedCostExGST_Currency = New System.Windows.Forms.Label()
        Me.Txt_LandedCostExGST = New System.Windows.Forms.Label()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Cmb_SuggestedPriceExclGST = New System.Windows.Forms.ComboBox()
        Me.Txt_SuggestedPriceExclGST = New System.Windows.Forms.TextBox()
        Me.Txt_SuggestedPriceExclGSTPercent = New System.Windows.Forms.Label()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Cmb_ContractPriceInclGST = New System.Windows.Forms.ComboBox()
        Me.Txt_ContractPriceInclGST = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Txt_ContractPriceGST = New System.Windows.Forms.TextBox()
        Me.Txt_ContractPriceGST_Percent = New System.Windows.Forms.Label()
        Me.Txt_ContractPriceGST_Currency = New System.Windows.Forms.Label()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Txt_ContractPriceExclGST_Currency = New System.Windows.Forms.Label()
        Me.Txt_ContractPriceExclGST = New System.Windows.Forms.Label()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Coa = New slcMultiCombo.slcMultiCombo()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Lbl_Zone = New System.Windows.Forms.Label()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txt_ExpenseBroughtForward = New System.Windows.Forms.TextBox()
        Me.txt_ExpenseBroughtForward_Currency = New System.Windows.Forms.Label()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_FundsReceivedBroughtForward = New System.Windows.Forms.TextBox()
        Me.txt_FundsReceivedBroughtForward_Currency = New System.Windows.Forms.Label()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tb_Main.SuspendLayout()
        Me.Tab_mainList.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainStatus.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        Me.Tb_Pics.SuspendLayout()
        Me.Panel_Pics.SuspendLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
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
        Me.Tb_Main.Location = New System.Drawing.Point(1181, 0)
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
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(217, 10)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_PartyBalance.TabIndex = 207
        Me.Lbl_PartyBalance.Text = "0.00"
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.Txt_ItemDetailFind)
        Me.Tab_mainList.Controls.Add(Me.Dt_To)
        Me.Tab_mainList.Controls.Add(Me.Dt_From)
        Me.Tab_mainList.Controls.Add(Me.Label1)
        Me.Tab_mainList.Controls.Add(Me.Label2)
        Me.Tab_mainList.Controls.Add(Me.Cmd_ShowResults)
        Me.Tab_mainList.Controls.Add(Me.Label5)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdTo)
        Me.Tab_mainList.Controls.Add(Me.Label13)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdFrom)
        Me.Tab_mainList.Controls.Add(Me.Label14)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1268, 598)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Txt_ItemDetailFind
        '
        Me.Txt_ItemDetailFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemDetailFind.Location = New System.Drawing.Point(533, 21)
        Me.Txt_ItemDetailFind.MaxLength = 250
        Me.Txt_ItemDetailFind.Multiline = True
        Me.Txt_ItemDetailFind.Name = "Txt_ItemDetailFind"
        Me.Txt_ItemDetailFind.Size = New System.Drawing.Size(282, 60)
        Me.Txt_ItemDetailFind.TabIndex = 231
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(265, 59)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 25)
        Me.Dt_To.TabIndex = 4
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(92, 59)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(121, 25)
        Me.Dt_From.TabIndex = 3
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label1.Location = New System.Drawing.Point(219, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 20)
        Me.Label1.TabIndex = 230
        Me.Label1.Text = "To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label2.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label2.Location = New System.Drawing.Point(22, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 20)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "From"
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(821, 21)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 6
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label5.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label5.Location = New System.Drawing.Point(390, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 44)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "Project && Item/Service details"
        '
        'Txt_IdTo
        '
        Me.Txt_IdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdTo.Location = New System.Drawing.Point(265, 19)
        Me.Txt_IdTo.Name = "Txt_IdTo"
        Me.Txt_IdTo.ShortcutsEnabled = False
        Me.Txt_IdTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdTo.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label13.Location = New System.Drawing.Point(219, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "To #"
        '
        'Txt_IdFrom
        '
        Me.Txt_IdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdFrom.Location = New System.Drawing.Point(92, 19)
        Me.Txt_IdFrom.Name = "Txt_IdFrom"
        Me.Txt_IdFrom.ShortcutsEnabled = False
        Me.Txt_IdFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdFrom.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label14.Location = New System.Drawing.Point(22, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "From #"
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
        Me.Grd_Results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(4, 95)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1258, 497)
        Me.Grd_Results.TabIndex = 7
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(1437, 4)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_PrintPartyLedger.TabIndex = 208
        Me.Cmd_PrintPartyLedger.Text = "P"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        '
        'Tb_PicsDelete
        '
        Me.Tb_PicsDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsDelete.Image = CType(resources.GetObject("Tb_PicsDelete.Image"), System.Drawing.Image)
        Me.Tb_PicsDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsDelete.Name = "Tb_PicsDelete"
        Me.Tb_PicsDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_PicsDelete.Text = "Delete"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.Panel2.Controls.Add(Me.Lbl_PartyBalance)
        Me.Panel2.Controls.Add(Me.Cmd_ShowPartyHistory)
        Me.Panel2.Controls.Add(Me.Lbl_PartyHistory)
        Me.Panel2.Controls.Add(Me.Grd_PartyHistory)
        Me.Panel2.Location = New System.Drawing.Point(7, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1798, 391)
        Me.Panel2.TabIndex = 0
        '
        'Cmd_ShowPartyHistory
        '
        Me.Cmd_ShowPartyHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyHistory.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyHistory.Location = New System.Drawing.Point(1468, 4)
        Me.Cmd_ShowPartyHistory.Name = "Cmd_ShowPartyHistory"
        Me.Cmd_ShowPartyHistory.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_ShowPartyHistory.TabIndex = 0
        Me.Cmd_ShowPartyHistory.Text = "?"
        Me.Cmd_ShowPartyHistory.UseVisualStyleBackColor = False
        '
        'Lbl_PartyHistory
        '
        Me.Lbl_PartyHistory.AutoSize = True
        Me.Lbl_PartyHistory.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyHistory.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PartyHistory.Location = New System.Drawing.Point(3, 10)
        Me.Lbl_PartyHistory.Name = "Lbl_PartyHistory"
        Me.Lbl_PartyHistory.Size = New System.Drawing.Size(128, 20)
        Me.Lbl_PartyHistory.TabIndex = 205
        Me.Lbl_PartyHistory.Text = "History && Balance"
        '
        'Grd_PartyHistory
        '
        Me.Grd_PartyHistory.AllowUserToAddRows = False
        Me.Grd_PartyHistory.AllowUserToDeleteRows = False
        Me.Grd_PartyHistory.AllowUserToResizeColumns = False
        Me.Grd_PartyHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyHistory.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyHistory.GridColor = System.Drawing.Color.White
        Me.Grd_PartyHistory.Location = New System.Drawing.Point(3, 35)
        Me.Grd_PartyHistory.MultiSelect = False
        Me.Grd_PartyHistory.Name = "Grd_PartyHistory"
        Me.Grd_PartyHistory.ReadOnly = True
        Me.Grd_PartyHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyHistory.Size = New System.Drawing.Size(1516, 322)
        Me.Grd_PartyHistory.TabIndex = 204
        '
        'Tb_PicsAdd
        '
        Me.Tb_PicsAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsAdd.Image = CType(resources.GetObject("Tb_PicsAdd.Image"), System.Drawing.Image)
        Me.Tb_PicsAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsAdd.Name = "Tb_PicsAdd"
        Me.Tb_PicsAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_PicsAdd.Text = "Add"
        '
        'Tb_PicsDownload
        '
        Me.Tb_PicsDownload.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsDownload.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsDownload.Image = CType(resources.GetObject("Tb_PicsDownload.Image"), System.Drawing.Image)
        Me.Tb_PicsDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsDownload.Name = "Tb_PicsDownload"
        Me.Tb_PicsDownload.Size = New System.Drawing.Size(67, 22)
        Me.Tb_PicsDownload.Text = "Download"
        '
        'Lbl_PartyNameAddressStatus
        '
        Me.Lbl_PartyNameAddressStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressStatus.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressStatus.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressStatus.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_PartyNameAddressStatus.Name = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.Size = New System.Drawing.Size(1140, 20)
        Me.Lbl_PartyNameAddressStatus.TabIndex = 5002
        Me.Lbl_PartyNameAddressStatus.Text = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.BackColor = System.Drawing.Color.White
        Me.Tab_mainStatus.Controls.Add(Me.Lbl_PartyNameAddressStatus)
        Me.Tab_mainStatus.Controls.Add(Me.Panel2)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1268, 598)
        Me.Tab_mainStatus.TabIndex = 3
        Me.Tab_mainStatus.Text = "Status"
        Me.Tab_mainStatus.UseVisualStyleBackColor = True
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 775)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1292, 37)
        Me.Tb_Navigation.TabIndex = 13082
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Me.Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_First.Size = New System.Drawing.Size(87, 30)
        Me.Move_First.Text = "Move Firs&t"
        '
        'Move_Previous
        '
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Me.Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Previous.Size = New System.Drawing.Size(115, 30)
        Me.Move_Previous.Text = "Move Pre&vious"
        '
        'Tb_Refresh
        '
        Me.Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Me.Tb_Refresh.Text = "Refresh"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Me.Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Next.Size = New System.Drawing.Size(91, 30)
        Me.Move_Next.Text = "Move &Next"
        '
        'Move_Last
        '
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        '
        'Txt_Id
        '
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(913, 98)
        Me.Txt_Id.MaxLength = 249
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(88, 27)
        Me.Txt_Id.TabIndex = 13072
        Me.Txt_Id.TabStop = False
        Me.Txt_Id.Visible = False
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1262, 592)
        Me.Grd_Setup.TabIndex = 3
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1268, 598)
        Me.Tab_Setup.TabIndex = 6
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Tb_Pics
        '
        Me.Tb_Pics.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Pics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Pics.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Pics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_PicsAdd, Me.Tb_PicsDelete, Me.Tb_PicsDownload})
        Me.Tb_Pics.Location = New System.Drawing.Point(325, 4)
        Me.Tb_Pics.Name = "Tb_Pics"
        Me.Tb_Pics.Size = New System.Drawing.Size(149, 25)
        Me.Tb_Pics.TabIndex = 5007
        Me.Tb_Pics.Text = "ToolStrip3"
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(963, 3)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(474, 126)
        Me.Panel_Pics.TabIndex = 25
        '
        'Grd_Pics
        '
        Me.Grd_Pics.AllowUserToAddRows = False
        Me.Grd_Pics.AllowUserToDeleteRows = False
        Me.Grd_Pics.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Pics.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Pics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Pics.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Pics.Location = New System.Drawing.Point(3, 32)
        Me.Grd_Pics.MultiSelect = False
        Me.Grd_Pics.Name = "Grd_Pics"
        Me.Grd_Pics.ReadOnly = True
        Me.Grd_Pics.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Pics.Size = New System.Drawing.Size(466, 91)
        Me.Grd_Pics.TabIndex = 5006
        '
        'Lbl_Pics
        '
        Me.Lbl_Pics.BackColor = System.Drawing.Color.Gold
        Me.Lbl_Pics.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Pics.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Pics.Location = New System.Drawing.Point(4, 5)
        Me.Lbl_Pics.Name = "Lbl_Pics"
        Me.Lbl_Pics.Size = New System.Drawing.Size(470, 24)
        Me.Lbl_Pics.TabIndex = 5008
        Me.Lbl_Pics.Text = "Attachments"
        Me.Lbl_Pics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_find
        '
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Image = CType(resources.GetObject("Tb_find.Image"), System.Drawing.Image)
        Me.Tb_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_find.Text = "F&ind"
        '
        'Tb_Print
        '
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "&Print"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(0, 35)
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_mainStatus)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(5, 131)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1276, 636)
        Me.Tab_Main.TabIndex = 13081
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.FlowLayoutPanel1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1268, 598)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel19)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel6)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel7)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel8)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel9)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel10)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel11)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel13)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel14)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel16)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel17)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel18)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel21)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel22)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel23)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel24)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel25)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel20)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel15)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Pics)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 10)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1262, 578)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 3
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 268.0!))
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Customer, 2, 2)
        Me.Tlp_1.Controls.Add(Me.Label25, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Label40, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Txt_TenderNo, 2, 3)
        Me.Tlp_1.Controls.Add(Me.Dt_Tender, 2, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_Ref, 2, 4)
        Me.Tlp_1.Controls.Add(Me.Label39, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Txt_ItemDetail, 2, 5)
        Me.Tlp_1.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_ContactPerson, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 2, 0)
        Me.Tlp_1.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 7
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.Size = New System.Drawing.Size(480, 226)
        Me.Tlp_1.TabIndex = 0
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(215, 68)
        Me.SlcMultiCombo_Customer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(262, 24)
        Me.SlcMultiCombo_Customer.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label25.Location = New System.Drawing.Point(3, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(116, 20)
        Me.Label25.TabIndex = 5011
        Me.Label25.Text = "Customer Name"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label40.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label40.Location = New System.Drawing.Point(3, 96)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 20)
        Me.Label40.TabIndex = 13083
        Me.Label40.Text = "Tender No."
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TenderNo
        '
        Me.Txt_TenderNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TenderNo.Location = New System.Drawing.Point(215, 99)
        Me.Txt_TenderNo.Name = "Txt_TenderNo"
        Me.Txt_TenderNo.Size = New System.Drawing.Size(262, 27)
        Me.Txt_TenderNo.TabIndex = 2
        '
        'Dt_Tender
        '
        Me.Dt_Tender.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Tender.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_Tender.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Tender.Location = New System.Drawing.Point(215, 35)
        Me.Dt_Tender.Name = "Dt_Tender"
        Me.Dt_Tender.Size = New System.Drawing.Size(177, 27)
        Me.Dt_Tender.TabIndex = 0
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(215, 131)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(262, 27)
        Me.Txt_Ref.TabIndex = 3
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label39.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label39.Location = New System.Drawing.Point(3, 128)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(99, 20)
        Me.Label39.TabIndex = 13015
        Me.Label39.Text = "Internal File #"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ItemDetail
        '
        Me.Txt_ItemDetail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemDetail.Location = New System.Drawing.Point(215, 163)
        Me.Txt_ItemDetail.MaxLength = 250
        Me.Txt_ItemDetail.Multiline = True
        Me.Txt_ItemDetail.Name = "Txt_ItemDetail"
        Me.Txt_ItemDetail.Size = New System.Drawing.Size(262, 60)
        Me.Txt_ItemDetail.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(3, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 13014
        Me.Label3.Text = "Tender Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ContactPerson
        '
        Me.Lbl_ContactPerson.AutoSize = True
        Me.Lbl_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ContactPerson.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ContactPerson.Location = New System.Drawing.Point(3, 160)
        Me.Lbl_ContactPerson.Name = "Lbl_ContactPerson"
        Me.Lbl_ContactPerson.Size = New System.Drawing.Size(148, 40)
        Me.Lbl_ContactPerson.TabIndex = 5001
        Me.Lbl_ContactPerson.Text = "Project/Item/Service details"
        Me.Lbl_ContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(22, 20)
        Me.Lbl_DisplayId.TabIndex = 1001
        Me.Lbl_DisplayId.Text = "Id"
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(215, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(88, 27)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_EstiCost, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmb_EstiCost, 3, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 226)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 20)
        Me.Label7.TabIndex = 5006
        Me.Label7.Text = "Estiamted Cost"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_EstiCost
        '
        Me.Txt_EstiCost.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EstiCost.Location = New System.Drawing.Point(215, 3)
        Me.Txt_EstiCost.Name = "Txt_EstiCost"
        Me.Txt_EstiCost.Size = New System.Drawing.Size(129, 27)
        Me.Txt_EstiCost.TabIndex = 4
        '
        'Cmb_EstiCost
        '
        Me.Cmb_EstiCost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_EstiCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_EstiCost.FormattingEnabled = True
        Me.Cmb_EstiCost.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_EstiCost.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_EstiCost.Name = "Cmb_EstiCost"
        Me.Cmb_EstiCost.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_EstiCost.TabIndex = 5
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Txt_EstiFreight, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Cmb_EstiFreight, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Txt_EstiFreightPercent, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 258)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 20)
        Me.Label8.TabIndex = 5007
        Me.Label8.Text = "Estimated Freight"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_EstiFreight
        '
        Me.Txt_EstiFreight.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EstiFreight.Location = New System.Drawing.Point(215, 3)
        Me.Txt_EstiFreight.Name = "Txt_EstiFreight"
        Me.Txt_EstiFreight.Size = New System.Drawing.Size(129, 27)
        Me.Txt_EstiFreight.TabIndex = 6
        '
        'Cmb_EstiFreight
        '
        Me.Cmb_EstiFreight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_EstiFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_EstiFreight.FormattingEnabled = True
        Me.Cmb_EstiFreight.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_EstiFreight.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_EstiFreight.Name = "Cmb_EstiFreight"
        Me.Cmb_EstiFreight.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_EstiFreight.TabIndex = 7
        '
        'Txt_EstiFreightPercent
        '
        Me.Txt_EstiFreightPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_EstiFreightPercent.AutoSize = True
        Me.Txt_EstiFreightPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_EstiFreightPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_EstiFreightPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_EstiFreightPercent.Name = "Txt_EstiFreightPercent"
        Me.Txt_EstiFreightPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_EstiFreightPercent.TabIndex = 5027
        Me.Txt_EstiFreightPercent.Text = "0"
        Me.Txt_EstiFreightPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 4
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_ForexRate, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Cmb_ForexRate, 3, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 290)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel4.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 20)
        Me.Label9.TabIndex = 5008
        Me.Label9.Text = "Forex Rate"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ForexRate
        '
        Me.Txt_ForexRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ForexRate.Location = New System.Drawing.Point(215, 3)
        Me.Txt_ForexRate.Name = "Txt_ForexRate"
        Me.Txt_ForexRate.Size = New System.Drawing.Size(129, 27)
        Me.Txt_ForexRate.TabIndex = 8
        '
        'Cmb_ForexRate
        '
        Me.Cmb_ForexRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ForexRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_ForexRate.FormattingEnabled = True
        Me.Cmb_ForexRate.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_ForexRate.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_ForexRate.Name = "Cmb_ForexRate"
        Me.Cmb_ForexRate.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_ForexRate.TabIndex = 5025
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_CF_Forex_Currency, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_CF_Forex, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 322)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label30.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label30.Location = New System.Drawing.Point(3, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(73, 20)
        Me.Label30.TabIndex = 5007
        Me.Label30.Text = "C&&F Price"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CF_Forex_Currency
        '
        Me.Txt_CF_Forex_Currency.AutoSize = True
        Me.Txt_CF_Forex_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CF_Forex_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CF_Forex_Currency.Location = New System.Drawing.Point(362, 0)
        Me.Txt_CF_Forex_Currency.Name = "Txt_CF_Forex_Currency"
        Me.Txt_CF_Forex_Currency.Size = New System.Drawing.Size(36, 20)
        Me.Txt_CF_Forex_Currency.TabIndex = 5011
        Me.Txt_CF_Forex_Currency.Text = "Curr"
        Me.Txt_CF_Forex_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CF_Forex
        '
        Me.Txt_CF_Forex.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_CF_Forex.AutoSize = True
        Me.Txt_CF_Forex.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CF_Forex.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CF_Forex.Location = New System.Drawing.Point(277, 0)
        Me.Txt_CF_Forex.Name = "Txt_CF_Forex"
        Me.Txt_CF_Forex.Size = New System.Drawing.Size(17, 20)
        Me.Txt_CF_Forex.TabIndex = 5009
        Me.Txt_CF_Forex.Text = "0"
        Me.Txt_CF_Forex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.AutoSize = True
        Me.TableLayoutPanel19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel19.ColumnCount = 4
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel19.Controls.Add(Me.Label38, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Txt_CF_Local_Currency, 3, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Txt_CF_Local, 2, 0)
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(0, 354)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel19.TabIndex = 5
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label38.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label38.Location = New System.Drawing.Point(3, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(73, 20)
        Me.Label38.TabIndex = 5007
        Me.Label38.Text = "C&&F Price"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CF_Local_Currency
        '
        Me.Txt_CF_Local_Currency.AutoSize = True
        Me.Txt_CF_Local_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CF_Local_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CF_Local_Currency.Location = New System.Drawing.Point(362, 0)
        Me.Txt_CF_Local_Currency.Name = "Txt_CF_Local_Currency"
        Me.Txt_CF_Local_Currency.Size = New System.Drawing.Size(36, 20)
        Me.Txt_CF_Local_Currency.TabIndex = 5011
        Me.Txt_CF_Local_Currency.Text = "Curr"
        Me.Txt_CF_Local_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CF_Local
        '
        Me.Txt_CF_Local.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_CF_Local.AutoSize = True
        Me.Txt_CF_Local.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CF_Local.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CF_Local.Location = New System.Drawing.Point(277, 0)
        Me.Txt_CF_Local.Name = "Txt_CF_Local"
        Me.Txt_CF_Local.Size = New System.Drawing.Size(17, 20)
        Me.Txt_CF_Local.TabIndex = 5009
        Me.Txt_CF_Local.Text = "0"
        Me.Txt_CF_Local.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Txt_CustomValuation, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Cmb_CustomValuation, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Txt_CustomValuationPercent, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 386)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel5.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(125, 20)
        Me.Label15.TabIndex = 5012
        Me.Label15.Text = "Custom Valuation"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomValuation
        '
        Me.Txt_CustomValuation.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomValuation.Location = New System.Drawing.Point(215, 3)
        Me.Txt_CustomValuation.Name = "Txt_CustomValuation"
        Me.Txt_CustomValuation.Size = New System.Drawing.Size(129, 27)
        Me.Txt_CustomValuation.TabIndex = 9
        '
        'Cmb_CustomValuation
        '
        Me.Cmb_CustomValuation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CustomValuation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_CustomValuation.FormattingEnabled = True
        Me.Cmb_CustomValuation.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_CustomValuation.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_CustomValuation.Name = "Cmb_CustomValuation"
        Me.Cmb_CustomValuation.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_CustomValuation.TabIndex = 10
        '
        'Txt_CustomValuationPercent
        '
        Me.Txt_CustomValuationPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_CustomValuationPercent.AutoSize = True
        Me.Txt_CustomValuationPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CustomValuationPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CustomValuationPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_CustomValuationPercent.Name = "Txt_CustomValuationPercent"
        Me.Txt_CustomValuationPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_CustomValuationPercent.TabIndex = 5026
        Me.Txt_CustomValuationPercent.Text = "0"
        Me.Txt_CustomValuationPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 268.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Txt_CustomTariffCode, 2, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 418)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(480, 32)
        Me.TableLayoutPanel6.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 20)
        Me.Label12.TabIndex = 5011
        Me.Label12.Text = "Custom Tariff Code"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomTariffCode
        '
        Me.Txt_CustomTariffCode.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomTariffCode.Location = New System.Drawing.Point(215, 3)
        Me.Txt_CustomTariffCode.Name = "Txt_CustomTariffCode"
        Me.Txt_CustomTariffCode.Size = New System.Drawing.Size(262, 27)
        Me.Txt_CustomTariffCode.TabIndex = 11
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 4
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.Controls.Add(Me.Cmb_CustomDuty, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Txt_CustomDuty, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Txt_CustomDutyPercent, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 450)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel7.TabIndex = 8
        '
        'Cmb_CustomDuty
        '
        Me.Cmb_CustomDuty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CustomDuty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_CustomDuty.FormattingEnabled = True
        Me.Cmb_CustomDuty.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_CustomDuty.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_CustomDuty.Name = "Cmb_CustomDuty"
        Me.Cmb_CustomDuty.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_CustomDuty.TabIndex = 13
        '
        'Txt_CustomDuty
        '
        Me.Txt_CustomDuty.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomDuty.Location = New System.Drawing.Point(215, 3)
        Me.Txt_CustomDuty.Name = "Txt_CustomDuty"
        Me.Txt_CustomDuty.Size = New System.Drawing.Size(129, 27)
        Me.Txt_CustomDuty.TabIndex = 12
        '
        'Txt_CustomDutyPercent
        '
        Me.Txt_CustomDutyPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_CustomDutyPercent.AutoSize = True
        Me.Txt_CustomDutyPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CustomDutyPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CustomDutyPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_CustomDutyPercent.Name = "Txt_CustomDutyPercent"
        Me.Txt_CustomDutyPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_CustomDutyPercent.TabIndex = 5025
        Me.Txt_CustomDutyPercent.Text = "0"
        Me.Txt_CustomDutyPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 20)
        Me.Label10.TabIndex = 5009
        Me.Label10.Text = "Custom Duty"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.Controls.Add(Me.Cmb_SalesTax, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Txt_SalesTax, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Txt_SalesTaxPercent, 1, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 482)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel8.TabIndex = 9
        '
        'Cmb_SalesTax
        '
        Me.Cmb_SalesTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_SalesTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_SalesTax.FormattingEnabled = True
        Me.Cmb_SalesTax.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_SalesTax.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_SalesTax.Name = "Cmb_SalesTax"
        Me.Cmb_SalesTax.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_SalesTax.TabIndex = 15
        '
        'Txt_SalesTax
        '
        Me.Txt_SalesTax.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SalesTax.Location = New System.Drawing.Point(215, 3)
        Me.Txt_SalesTax.Name = "Txt_SalesTax"
        Me.Txt_SalesTax.Size = New System.Drawing.Size(129, 27)
        Me.Txt_SalesTax.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 20)
        Me.Label11.TabIndex = 5010
        Me.Label11.Text = "Sales Tax"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_SalesTaxPercent
        '
        Me.Txt_SalesTaxPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_SalesTaxPercent.AutoSize = True
        Me.Txt_SalesTaxPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_SalesTaxPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_SalesTaxPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_SalesTaxPercent.Name = "Txt_SalesTaxPercent"
        Me.Txt_SalesTaxPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_SalesTaxPercent.TabIndex = 5024
        Me.Txt_SalesTaxPercent.Text = "0"
        Me.Txt_SalesTaxPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 4
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel9.Controls.Add(Me.Cmb_ACD, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Txt_ACD, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label18, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Txt_ACDpercent, 1, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 514)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel9.TabIndex = 10
        '
        'Cmb_ACD
        '
        Me.Cmb_ACD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ACD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_ACD.FormattingEnabled = True
        Me.Cmb_ACD.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_ACD.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_ACD.Name = "Cmb_ACD"
        Me.Cmb_ACD.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_ACD.TabIndex = 17
        '
        'Txt_ACD
        '
        Me.Txt_ACD.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ACD.Location = New System.Drawing.Point(215, 3)
        Me.Txt_ACD.Name = "Txt_ACD"
        Me.Txt_ACD.Size = New System.Drawing.Size(129, 27)
        Me.Txt_ACD.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label18.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 20)
        Me.Label18.TabIndex = 5013
        Me.Label18.Text = "ACD"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ACDpercent
        '
        Me.Txt_ACDpercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_ACDpercent.AutoSize = True
        Me.Txt_ACDpercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ACDpercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ACDpercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_ACDpercent.Name = "Txt_ACDpercent"
        Me.Txt_ACDpercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_ACDpercent.TabIndex = 5023
        Me.Txt_ACDpercent.Text = "0"
        Me.Txt_ACDpercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 4
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel10.Controls.Add(Me.Cmb_RegDuty, 3, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Txt_RegDuty, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Txt_RegDutyPercent, 1, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(0, 546)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel10.TabIndex = 11
        '
        'Cmb_RegDuty
        '
        Me.Cmb_RegDuty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_RegDuty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_RegDuty.FormattingEnabled = True
        Me.Cmb_RegDuty.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_RegDuty.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_RegDuty.Name = "Cmb_RegDuty"
        Me.Cmb_RegDuty.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_RegDuty.TabIndex = 19
        '
        'Txt_RegDuty
        '
        Me.Txt_RegDuty.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RegDuty.Location = New System.Drawing.Point(215, 3)
        Me.Txt_RegDuty.Name = "Txt_RegDuty"
        Me.Txt_RegDuty.Size = New System.Drawing.Size(129, 27)
        Me.Txt_RegDuty.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label17.Location = New System.Drawing.Point(3, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 20)
        Me.Label17.TabIndex = 5012
        Me.Label17.Text = "Reg. Duty"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_RegDutyPercent
        '
        Me.Txt_RegDutyPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_RegDutyPercent.AutoSize = True
        Me.Txt_RegDutyPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_RegDutyPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_RegDutyPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_RegDutyPercent.Name = "Txt_RegDutyPercent"
        Me.Txt_RegDutyPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_RegDutyPercent.TabIndex = 5023
        Me.Txt_RegDutyPercent.Text = "0"
        Me.Txt_RegDutyPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.AutoSize = True
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.ColumnCount = 4
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel11.Controls.Add(Me.Cmb_IncomeTax, 3, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Txt_IncomeTax, 2, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label16, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Txt_IncomeTaxPercent, 1, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(480, 0)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel11.TabIndex = 12
        '
        'Cmb_IncomeTax
        '
        Me.Cmb_IncomeTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IncomeTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_IncomeTax.FormattingEnabled = True
        Me.Cmb_IncomeTax.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_IncomeTax.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_IncomeTax.Name = "Cmb_IncomeTax"
        Me.Cmb_IncomeTax.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_IncomeTax.TabIndex = 21
        '
        'Txt_IncomeTax
        '
        Me.Txt_IncomeTax.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_IncomeTax.Location = New System.Drawing.Point(215, 3)
        Me.Txt_IncomeTax.Name = "Txt_IncomeTax"
        Me.Txt_IncomeTax.Size = New System.Drawing.Size(129, 27)
        Me.Txt_IncomeTax.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 20)
        Me.Label16.TabIndex = 5011
        Me.Label16.Text = "Income Tax"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_IncomeTaxPercent
        '
        Me.Txt_IncomeTaxPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_IncomeTaxPercent.AutoSize = True
        Me.Txt_IncomeTaxPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_IncomeTaxPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_IncomeTaxPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_IncomeTaxPercent.Name = "Txt_IncomeTaxPercent"
        Me.Txt_IncomeTaxPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_IncomeTaxPercent.TabIndex = 5025
        Me.Txt_IncomeTaxPercent.Text = "0"
        Me.Txt_IncomeTaxPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.AutoSize = True
        Me.TableLayoutPanel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel13.ColumnCount = 4
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel13.Controls.Add(Me.Cmb_AddSalesTax, 3, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Txt_AddSalesTax, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label20, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Txt_AddSalesTaxPercent, 1, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(480, 32)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel13.TabIndex = 13
        '
        'Cmb_AddSalesTax
        '
        Me.Cmb_AddSalesTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_AddSalesTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_AddSalesTax.FormattingEnabled = True
        Me.Cmb_AddSalesTax.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_AddSalesTax.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_AddSalesTax.Name = "Cmb_AddSalesTax"
        Me.Cmb_AddSalesTax.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_AddSalesTax.TabIndex = 23
        '
        'Txt_AddSalesTax
        '
        Me.Txt_AddSalesTax.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AddSalesTax.Location = New System.Drawing.Point(215, 3)
        Me.Txt_AddSalesTax.Name = "Txt_AddSalesTax"
        Me.Txt_AddSalesTax.Size = New System.Drawing.Size(129, 27)
        Me.Txt_AddSalesTax.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(142, 20)
        Me.Label20.TabIndex = 5013
        Me.Label20.Text = "Additional Sales Tax"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_AddSalesTaxPercent
        '
        Me.Txt_AddSalesTaxPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_AddSalesTaxPercent.AutoSize = True
        Me.Txt_AddSalesTaxPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_AddSalesTaxPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_AddSalesTaxPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_AddSalesTaxPercent.Name = "Txt_AddSalesTaxPercent"
        Me.Txt_AddSalesTaxPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_AddSalesTaxPercent.TabIndex = 5024
        Me.Txt_AddSalesTaxPercent.Text = "0"
        Me.Txt_AddSalesTaxPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.AutoSize = True
        Me.TableLayoutPanel14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel14.ColumnCount = 4
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel14.Controls.Add(Me.Cmb_CustomClearing, 3, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_CustomClearing, 2, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Label19, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_CustomClearingPercent, 1, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(480, 64)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel14.TabIndex = 14
        '
        'Cmb_CustomClearing
        '
        Me.Cmb_CustomClearing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CustomClearing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_CustomClearing.FormattingEnabled = True
        Me.Cmb_CustomClearing.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_CustomClearing.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_CustomClearing.Name = "Cmb_CustomClearing"
        Me.Cmb_CustomClearing.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_CustomClearing.TabIndex = 25
        '
        'Txt_CustomClearing
        '
        Me.Txt_CustomClearing.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomClearing.Location = New System.Drawing.Point(215, 3)
        Me.Txt_CustomClearing.Name = "Txt_CustomClearing"
        Me.Txt_CustomClearing.Size = New System.Drawing.Size(129, 27)
        Me.Txt_CustomClearing.TabIndex = 24
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(118, 20)
        Me.Label19.TabIndex = 5012
        Me.Label19.Text = "Custom Clearing"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomClearingPercent
        '
        Me.Txt_CustomClearingPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_CustomClearingPercent.AutoSize = True
        Me.Txt_CustomClearingPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_CustomClearingPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_CustomClearingPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_CustomClearingPercent.Name = "Txt_CustomClearingPercent"
        Me.Txt_CustomClearingPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_CustomClearingPercent.TabIndex = 5023
        Me.Txt_CustomClearingPercent.Text = "0"
        Me.Txt_CustomClearingPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.AutoSize = True
        Me.TableLayoutPanel16.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel16.ColumnCount = 4
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel16.Controls.Add(Me.Label21, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Txt_LandedCost_Currency, 3, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Txt_LandedCost, 2, 0)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(480, 96)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel16.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Location = New System.Drawing.Point(3, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 20)
        Me.Label21.TabIndex = 5007
        Me.Label21.Text = "Landed Cost"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LandedCost_Currency
        '
        Me.Txt_LandedCost_Currency.AutoSize = True
        Me.Txt_LandedCost_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_LandedCost_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_LandedCost_Currency.Location = New System.Drawing.Point(362, 0)
        Me.Txt_LandedCost_Currency.Name = "Txt_LandedCost_Currency"
        Me.Txt_LandedCost_Currency.Size = New System.Drawing.Size(36, 20)
        Me.Txt_LandedCost_Currency.TabIndex = 5011
        Me.Txt_LandedCost_Currency.Text = "Curr"
        Me.Txt_LandedCost_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LandedCost
        '
        Me.Txt_LandedCost.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_LandedCost.AutoSize = True
        Me.Txt_LandedCost.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_LandedCost.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_LandedCost.Location = New System.Drawing.Point(277, 0)
        Me.Txt_LandedCost.Name = "Txt_LandedCost"
        Me.Txt_LandedCost.Size = New System.Drawing.Size(17, 20)
        Me.Txt_LandedCost.TabIndex = 5009
        Me.Txt_LandedCost.Text = "0"
        Me.Txt_LandedCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.AutoSize = True
        Me.TableLayoutPanel17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel17.ColumnCount = 4
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel17.Controls.Add(Me.Label22, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Txt_LandedCostExGST_Currency, 3, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Txt_LandedCostExGST, 2, 0)
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(480, 128)
        Me.TableLayoutPanel17.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 1
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel17.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label22.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label22.Location = New System.Drawing.Point(3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(153, 20)
        Me.Label22.TabIndex = 5008
        Me.Label22.Text = "Landed Cost (Ex. GST)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LandedCostExGST_Currency
        '
        Me.Txt_LandedCostExGST_Currency.AutoSize = True
        Me.Txt_LandedCostExGST_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_LandedCostExGST_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_LandedCostExGST_Currency.Location = New System.Drawing.Point(362, 0)
        Me.Txt_LandedCostExGST_Currency.Name = "Txt_LandedCostExGST_Currency"
        Me.Txt_LandedCostExGST_Currency.Size = New System.Drawing.Size(36, 20)
        Me.Txt_LandedCostExGST_Currency.TabIndex = 5012
        Me.Txt_LandedCostExGST_Currency.Text = "Curr"
        Me.Txt_LandedCostExGST_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LandedCostExGST
        '
        Me.Txt_LandedCostExGST.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_LandedCostExGST.AutoSize = True
        Me.Txt_LandedCostExGST.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_LandedCostExGST.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_LandedCostExGST.Location = New System.Drawing.Point(277, 0)
        Me.Txt_LandedCostExGST.Name = "Txt_LandedCostExGST"
        Me.Txt_LandedCostExGST.Size = New System.Drawing.Size(17, 20)
        Me.Txt_LandedCostExGST.TabIndex = 5010
        Me.Txt_LandedCostExGST.Text = "0"
        Me.Txt_LandedCostExGST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.AutoSize = True
        Me.TableLayoutPanel18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel18.ColumnCount = 4
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel18.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Cmb_SuggestedPriceExclGST, 3, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Txt_SuggestedPriceExclGST, 2, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Txt_SuggestedPriceExclGSTPercent, 1, 0)
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(480, 160)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel18.TabIndex = 17
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label29.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(156, 32)
        Me.Label29.TabIndex = 5015
        Me.Label29.Text = "Suggested Price Total Excl GST"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_SuggestedPriceExclGST
        '
        Me.Cmb_SuggestedPriceExclGST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_SuggestedPriceExclGST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_SuggestedPriceExclGST.FormattingEnabled = True
        Me.Cmb_SuggestedPriceExclGST.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_SuggestedPriceExclGST.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_SuggestedPriceExclGST.Name = "Cmb_SuggestedPriceExclGST"
        Me.Cmb_SuggestedPriceExclGST.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_SuggestedPriceExclGST.TabIndex = 1
        '
        'Txt_SuggestedPriceExclGST
        '
        Me.Txt_SuggestedPriceExclGST.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SuggestedPriceExclGST.Location = New System.Drawing.Point(215, 3)
        Me.Txt_SuggestedPriceExclGST.Name = "Txt_SuggestedPriceExclGST"
        Me.Txt_SuggestedPriceExclGST.Size = New System.Drawing.Size(109, 27)
        Me.Txt_SuggestedPriceExclGST.TabIndex = 0
        '
        'Txt_SuggestedPriceExclGSTPercent
        '
        Me.Txt_SuggestedPriceExclGSTPercent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_SuggestedPriceExclGSTPercent.AutoSize = True
        Me.Txt_SuggestedPriceExclGSTPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_SuggestedPriceExclGSTPercent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_SuggestedPriceExclGSTPercent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_SuggestedPriceExclGSTPercent.Name = "Txt_SuggestedPriceExclGSTPercent"
        Me.Txt_SuggestedPriceExclGSTPercent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_SuggestedPriceExclGSTPercent.TabIndex = 5023
        Me.Txt_SuggestedPriceExclGSTPercent.Text = "0"
        Me.Txt_SuggestedPriceExclGSTPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.AutoSize = True
        Me.TableLayoutPanel21.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel21.ColumnCount = 4
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel21.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.Cmb_ContractPriceInclGST, 3, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.Txt_ContractPriceInclGST, 2, 0)
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(480, 192)
        Me.TableLayoutPanel21.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 1
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(441, 32)
        Me.TableLayoutPanel21.TabIndex = 18
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label24.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label24.Location = New System.Drawing.Point(3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(161, 20)
        Me.Label24.TabIndex = 5015
        Me.Label24.Text = "Contract Price Incl. GST"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_ContractPriceInclGST
        '
        Me.Cmb_ContractPriceInclGST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ContractPriceInclGST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_ContractPriceInclGST.FormattingEnabled = True
        Me.Cmb_ContractPriceInclGST.Items.AddRange(New Object() {"Commercial", "FOC"})
        Me.Cmb_ContractPriceInclGST.Location = New System.Drawing.Point(362, 3)
        Me.Cmb_ContractPriceInclGST.Name = "Cmb_ContractPriceInclGST"
        Me.Cmb_ContractPriceInclGST.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_ContractPriceInclGST.TabIndex = 1
        '
        'Txt_ContractPriceInclGST
        '
        Me.Txt_ContractPriceInclGST.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ContractPriceInclGST.Location = New System.Drawing.Point(215, 3)
        Me.Txt_ContractPriceInclGST.Name = "Txt_ContractPriceInclGST"
        Me.Txt_ContractPriceInclGST.Size = New System.Drawing.Size(109, 27)
        Me.Txt_ContractPriceInclGST.TabIndex = 0
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.AutoSize = True
        Me.TableLayoutPanel22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.ColumnCount = 4
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel22.Controls.Add(Me.Label26, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Txt_ContractPriceGST, 2, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Txt_ContractPriceGST_Percent, 1, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Txt_ContractPriceGST_Currency, 3, 0)
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(480, 224)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel22.TabIndex = 19
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label26.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label26.Location = New System.Drawing.Point(3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(131, 20)
        Me.Label26.TabIndex = 5015
        Me.Label26.Text = "Contract Price GST"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ContractPriceGST
        '
        Me.Txt_ContractPriceGST.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ContractPriceGST.Location = New System.Drawing.Point(215, 3)
        Me.Txt_ContractPriceGST.Name = "Txt_ContractPriceGST"
        Me.Txt_ContractPriceGST.Size = New System.Drawing.Size(109, 27)
        Me.Txt_ContractPriceGST.TabIndex = 0
        '
        'Txt_ContractPriceGST_Percent
        '
        Me.Txt_ContractPriceGST_Percent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_ContractPriceGST_Percent.AutoSize = True
        Me.Txt_ContractPriceGST_Percent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ContractPriceGST_Percent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ContractPriceGST_Percent.Location = New System.Drawing.Point(182, 0)
        Me.Txt_ContractPriceGST_Percent.Name = "Txt_ContractPriceGST_Percent"
        Me.Txt_ContractPriceGST_Percent.Size = New System.Drawing.Size(17, 20)
        Me.Txt_ContractPriceGST_Percent.TabIndex = 5023
        Me.Txt_ContractPriceGST_Percent.Text = "0"
        Me.Txt_ContractPriceGST_Percent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ContractPriceGST_Currency
        '
        Me.Txt_ContractPriceGST_Currency.AutoSize = True
        Me.Txt_ContractPriceGST_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ContractPriceGST_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ContractPriceGST_Currency.Location = New System.Drawing.Point(362, 0)
        Me.Txt_ContractPriceGST_Currency.Name = "Txt_ContractPriceGST_Currency"
        Me.Txt_ContractPriceGST_Currency.Size = New System.Drawing.Size(36, 20)
        Me.Txt_ContractPriceGST_Currency.TabIndex = 5029
        Me.Txt_ContractPriceGST_Currency.Text = "Curr"
        Me.Txt_ContractPriceGST_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.AutoSize = True
        Me.TableLayoutPanel23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel23.ColumnCount = 4
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel23.Controls.Add(Me.Label28, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.Txt_ContractPriceExclGST_Currency, 3, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.Txt_ContractPriceExclGST, 2, 0)
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(480, 256)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel23.TabIndex = 20
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label28.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label28.Location = New System.Drawing.Point(3, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(164, 20)
        Me.Label28.TabIndex = 5008
        Me.Label28.Text = "Contract Price Excl. GST"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ContractPriceExclGST_Currency
        '
        Me.Txt_ContractPriceExclGST_Currency.AutoSize = True
        Me.Txt_ContractPriceExclGST_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ContractPriceExclGST_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ContractPriceExclGST_Currency.Location = New System.Drawing.Point(362, 0)
        Me.Txt_ContractPriceExclGST_Currency.Name = "Txt_ContractPriceExclGST_Currency"
        Me.Txt_ContractPriceExclGST_Currency.Size = New System.Drawing.Size(36, 20)
        Me.Txt_ContractPriceExclGST_Currency.TabIndex = 5012
        Me.Txt_ContractPriceExclGST_Currency.Text = "Curr"
        Me.Txt_ContractPriceExclGST_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ContractPriceExclGST
        '
        Me.Txt_ContractPriceExclGST.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Txt_ContractPriceExclGST.AutoSize = True
        Me.Txt_ContractPriceExclGST.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_ContractPriceExclGST.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_ContractPriceExclGST.Location = New System.Drawing.Point(277, 0)
        Me.Txt_ContractPriceExclGST.Name = "Txt_ContractPriceExclGST"
        Me.Txt_ContractPriceExclGST.Size = New System.Drawing.Size(17, 20)
        Me.Txt_ContractPriceExclGST.TabIndex = 5010
        Me.Txt_ContractPriceExclGST.Text = "0"
        Me.Txt_ContractPriceExclGST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.AutoSize = True
        Me.TableLayoutPanel20.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel20.ColumnCount = 2
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 287.0!))
        Me.TableLayoutPanel20.Controls.Add(Me.Label23, 0, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.SlcMultiCombo_Coa, 1, 0)
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(480, 352)
        Me.TableLayoutPanel20.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(457, 32)
        Me.TableLayoutPanel20.TabIndex = 23
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label23.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Location = New System.Drawing.Point(3, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(140, 20)
        Me.Label23.TabIndex = 5011
        Me.Label23.Text = "Job Ledger Account"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(173, 4)
        Me.SlcMultiCombo_Coa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Coa.TabIndex = 5026
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.AutoSize = True
        Me.TableLayoutPanel15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel15.ColumnCount = 3
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 268.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_Remarks, 2, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Lbl_Zone, 0, 0)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(480, 384)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(480, 66)
        Me.TableLayoutPanel15.TabIndex = 24
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(215, 3)
        Me.Txt_Remarks.MaxLength = 250
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(262, 60)
        Me.Txt_Remarks.TabIndex = 24
        '
        'Lbl_Zone
        '
        Me.Lbl_Zone.AutoSize = True
        Me.Lbl_Zone.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Zone.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Zone.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Zone.Name = "Lbl_Zone"
        Me.Lbl_Zone.Size = New System.Drawing.Size(65, 20)
        Me.Lbl_Zone.TabIndex = 13006
        Me.Lbl_Zone.Text = "Remarks"
        Me.Lbl_Zone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.AutoSize = True
        Me.TableLayoutPanel24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel24.ColumnCount = 4
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel24.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.txt_ExpenseBroughtForward, 2, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.txt_ExpenseBroughtForward_Currency, 3, 0)
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(480, 288)
        Me.TableLayoutPanel24.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 1
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel24.TabIndex = 21
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label27.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label27.Location = New System.Drawing.Point(3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 20)
        Me.Label27.TabIndex = 5015
        Me.Label27.Text = "Expense B/F"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ExpenseBroughtForward
        '
        Me.txt_ExpenseBroughtForward.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ExpenseBroughtForward.Location = New System.Drawing.Point(215, 3)
        Me.txt_ExpenseBroughtForward.Name = "txt_ExpenseBroughtForward"
        Me.txt_ExpenseBroughtForward.Size = New System.Drawing.Size(109, 27)
        Me.txt_ExpenseBroughtForward.TabIndex = 0
        '
        'txt_ExpenseBroughtForward_Currency
        '
        Me.txt_ExpenseBroughtForward_Currency.AutoSize = True
        Me.txt_ExpenseBroughtForward_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt_ExpenseBroughtForward_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txt_ExpenseBroughtForward_Currency.Location = New System.Drawing.Point(362, 0)
        Me.txt_ExpenseBroughtForward_Currency.Name = "txt_ExpenseBroughtForward_Currency"
        Me.txt_ExpenseBroughtForward_Currency.Size = New System.Drawing.Size(36, 20)
        Me.txt_ExpenseBroughtForward_Currency.TabIndex = 5029
        Me.txt_ExpenseBroughtForward_Currency.Text = "Curr"
        Me.txt_ExpenseBroughtForward_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.AutoSize = True
        Me.TableLayoutPanel25.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel25.ColumnCount = 4
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 147.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel25.Controls.Add(Me.Label31, 0, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.txt_FundsReceivedBroughtForward, 2, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.txt_FundsReceivedBroughtForward_Currency, 3, 0)
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(480, 320)
        Me.TableLayoutPanel25.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 1
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(401, 32)
        Me.TableLayoutPanel25.TabIndex = 22
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label31.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label31.Location = New System.Drawing.Point(3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 20)
        Me.Label31.TabIndex = 5015
        Me.Label31.Text = "Funds Received B/F"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_FundsReceivedBroughtForward
        '
        Me.txt_FundsReceivedBroughtForward.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FundsReceivedBroughtForward.Location = New System.Drawing.Point(215, 3)
        Me.txt_FundsReceivedBroughtForward.Name = "txt_FundsReceivedBroughtForward"
        Me.txt_FundsReceivedBroughtForward.Size = New System.Drawing.Size(109, 27)
        Me.txt_FundsReceivedBroughtForward.TabIndex = 0
        '
        'txt_FundsReceivedBroughtForward_Currency
        '
        Me.txt_FundsReceivedBroughtForward_Currency.AutoSize = True
        Me.txt_FundsReceivedBroughtForward_Currency.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt_FundsReceivedBroughtForward_Currency.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txt_FundsReceivedBroughtForward_Currency.Location = New System.Drawing.Point(362, 0)
        Me.txt_FundsReceivedBroughtForward_Currency.Name = "txt_FundsReceivedBroughtForward_Currency"
        Me.txt_FundsReceivedBroughtForward_Currency.Size = New System.Drawing.Size(36, 20)
        Me.txt_FundsReceivedBroughtForward_Currency.TabIndex = 5029
        Me.txt_FundsReceivedBroughtForward_Currency.Text = "Curr"
        Me.txt_FundsReceivedBroughtForward_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_Save
        '
        Me.Tb_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Save.ForeColor = System.Drawing.Color.White
        Me.Tb_Save.Image = CType(resources.GetObject("Tb_Save.Image"), System.Drawing.Image)
        Me.Tb_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Size = New System.Drawing.Size(44, 32)
        Me.Tb_Save.Text = "&Save"
        Me.Tb_Save.Visible = False
        '
        'Tb_Revert
        '
        Me.Tb_Revert.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Revert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Revert.ForeColor = System.Drawing.Color.White
        Me.Tb_Revert.Image = CType(resources.GetObject("Tb_Revert.Image"), System.Drawing.Image)
        Me.Tb_Revert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Revert.Name = "Tb_Revert"
        Me.Tb_Revert.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Revert.Size = New System.Drawing.Size(63, 32)
        Me.Tb_Revert.Text = "&Revert"
        Me.Tb_Revert.Visible = False
        '
        'Tb_Add
        '
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Image = CType(resources.GetObject("Tb_Add.Image"), System.Drawing.Image)
        Me.Tb_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Add.Size = New System.Drawing.Size(49, 32)
        Me.Tb_Add.Text = "&Add"
        '
        'Tb_Delete
        '
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Image = CType(resources.GetObject("Tb_Delete.Image"), System.Drawing.Image)
        Me.Tb_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Size = New System.Drawing.Size(57, 32)
        Me.Tb_Delete.Text = "&Delete"
        '
        'Tb_Edit
        '
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Image = CType(resources.GetObject("Tb_Edit.Image"), System.Drawing.Image)
        Me.Tb_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Size = New System.Drawing.Size(39, 32)
        Me.Tb_Edit.Text = "&Edit"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.ToolStripTextBox1})
        Me.ToolStrip1.Location = New System.Drawing.Point(24, 85)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip1.Size = New System.Drawing.Size(379, 39)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 13080
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(5, 3)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13079
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1292, 34)
        Me.Lbl_FormCaption.TabIndex = 13078
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(434, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 13077
        Me.Label6.Text = "Company"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(20, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 13076
        Me.Label4.Text = "Fiscal Year"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(520, 48)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 13075
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(105, 48)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_FiscalYear.TabIndex = 13073
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.AutoSize = True
        Me.TableLayoutPanel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel12.ColumnCount = 4
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 268.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel12.TabIndex = 0
        '
        'Frm_Tender
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1292, 812)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Txt_Id)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_Tender"
        Me.Text = "Frm_Tender"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_mainStatus.ResumeLayout(False)
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        Me.Tb_Pics.ResumeLayout(False)
        Me.Tb_Pics.PerformLayout()
        Me.Panel_Pics.ResumeLayout(False)
        Me.Panel_Pics.PerformLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
