Partial Class rpt_UpdateCost_FE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_UpdateCost_FE))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Cmd_ProcessStockReport_Daily = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting = New System.Windows.Forms.Button()
        Me.Cmd_FinishedStockReport = New System.Windows.Forms.Button()
        Me.Cmd_GrossProfitReport = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker6 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker7 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker8 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker9 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker10 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker11 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker12 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker13 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker14 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker15 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker16 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker17 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker18 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker19 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker20 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker21 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker22 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker23 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker24 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker25 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker26 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker27 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker28 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker29 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker30 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker31 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker32 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker33 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker34 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker35 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker36 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker37 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker38 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker39 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker40 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker41 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker42 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker43 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker44 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker45 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker46 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker47 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker48 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker49 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker50 = New System.ComponentModel.BackgroundWorker()
        Me.Tmr_UpdateStatus = New System.Windows.Forms.Timer(Me.components)
        Me.Lbl_Finished = New System.Windows.Forms.Label()
        Me.Lbl_Started = New System.Windows.Forms.Label()
        Me.Lbl_Queued = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Cmd_UpdateMaterialCosting = New System.Windows.Forms.Button()
        Me.Cmd_UpdateStoreCosting = New System.Windows.Forms.Button()
        Me.Cmd_UpdateOilProcessCost = New System.Windows.Forms.Button()
        Me.Cmd_UpdateTinProcessCost = New System.Windows.Forms.Button()
        Me.Cmd_UpdatePlasticProcessCost = New System.Windows.Forms.Button()
        Me.Cmd_ProcessStockReport_Monthly = New System.Windows.Forms.Button()
        Me.Cmd_TinProcessStockReport_Daily = New System.Windows.Forms.Button()
        Me.Cmd_PlasticProcessStockReport_Daily = New System.Windows.Forms.Button()
        Me.Cmd_OilProcessStockReport_Item = New System.Windows.Forms.Button()
        Me.Tb_Main.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Main.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMMM, yyyy "
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(6, 148)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(224, 27)
        Me.Dt_From.TabIndex = 0
        Me.Dt_From.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Cmd_ProcessStockReport_Daily
        '
        Me.Cmd_ProcessStockReport_Daily.AutoSize = True
        Me.Cmd_ProcessStockReport_Daily.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_ProcessStockReport_Daily.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ProcessStockReport_Daily.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ProcessStockReport_Daily.ForeColor = System.Drawing.Color.Black
        Me.Cmd_ProcessStockReport_Daily.Location = New System.Drawing.Point(248, 41)
        Me.Cmd_ProcessStockReport_Daily.Name = "Cmd_ProcessStockReport_Daily"
        Me.Cmd_ProcessStockReport_Daily.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_ProcessStockReport_Daily.TabIndex = 6
        Me.Cmd_ProcessStockReport_Daily.Text = "Oil Process Report"
        Me.Cmd_ProcessStockReport_Daily.UseVisualStyleBackColor = False
        Me.Cmd_ProcessStockReport_Daily.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 20)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "For Months between"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(6, 35)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(224, 28)
        Me.Cmb_FiscalYear.TabIndex = 196
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(3, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 20)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(6, 92)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(224, 28)
        Me.Cmb_Companies.TabIndex = 194
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 20)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Companies"
        '
        'Cmd_UpdateFinishedStockPerpetualAvgCosting
        '
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.AutoSize = True
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.BackColor = System.Drawing.Color.Crimson
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.Location = New System.Drawing.Point(248, 3)
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.Name = "Cmd_UpdateFinishedStockPerpetualAvgCosting"
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.TabIndex = 5
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.Text = "Update Finished Stock Cost"
        Me.Cmd_UpdateFinishedStockPerpetualAvgCosting.UseVisualStyleBackColor = False
        '
        'Cmd_FinishedStockReport
        '
        Me.Cmd_FinishedStockReport.AutoSize = True
        Me.Cmd_FinishedStockReport.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_FinishedStockReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_FinishedStockReport.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_FinishedStockReport.ForeColor = System.Drawing.Color.Black
        Me.Cmd_FinishedStockReport.Location = New System.Drawing.Point(493, 41)
        Me.Cmd_FinishedStockReport.Name = "Cmd_FinishedStockReport"
        Me.Cmd_FinishedStockReport.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_FinishedStockReport.TabIndex = 10
        Me.Cmd_FinishedStockReport.Text = "Finished Stock Report"
        Me.Cmd_FinishedStockReport.UseVisualStyleBackColor = False
        Me.Cmd_FinishedStockReport.Visible = False
        '
        'Cmd_GrossProfitReport
        '
        Me.Cmd_GrossProfitReport.AutoSize = True
        Me.Cmd_GrossProfitReport.BackColor = System.Drawing.Color.SeaGreen
        Me.Cmd_GrossProfitReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_GrossProfitReport.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_GrossProfitReport.ForeColor = System.Drawing.Color.White
        Me.Cmd_GrossProfitReport.Location = New System.Drawing.Point(493, 79)
        Me.Cmd_GrossProfitReport.Name = "Cmd_GrossProfitReport"
        Me.Cmd_GrossProfitReport.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_GrossProfitReport.TabIndex = 11
        Me.Cmd_GrossProfitReport.Text = "Show Profit/Loss Report"
        Me.Cmd_GrossProfitReport.UseVisualStyleBackColor = False
        Me.Cmd_GrossProfitReport.Visible = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1232, 34)
        Me.Lbl_FormCaption.TabIndex = 13062
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13065
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close, Me.Tb_Setup})
        Me.Tb_Main.Location = New System.Drawing.Point(1110, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(122, 39)
        Me.Tb_Main.TabIndex = 13066
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Padding = New System.Windows.Forms.Padding(4)
        Me.tb_Close.Size = New System.Drawing.Size(57, 32)
        Me.tb_Close.Text = "&Close"
        '
        'Tb_Setup
        '
        Me.Tb_Setup.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Setup.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Tb_Setup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Setup.ForeColor = System.Drawing.Color.White
        Me.Tb_Setup.Image = CType(resources.GetObject("Tb_Setup.Image"), System.Drawing.Image)
        Me.Tb_Setup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Setup.Name = "Tb_Setup"
        Me.Tb_Setup.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Setup.Size = New System.Drawing.Size(59, 32)
        Me.Tb_Setup.Text = "Setup"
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
        Me.Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(7, 212)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1222, 194)
        Me.Grd_Results.TabIndex = 13067
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'BackgroundWorker4
        '
        Me.BackgroundWorker4.WorkerSupportsCancellation = True
        '
        'BackgroundWorker5
        '
        Me.BackgroundWorker5.WorkerSupportsCancellation = True
        '
        'BackgroundWorker6
        '
        Me.BackgroundWorker6.WorkerSupportsCancellation = True
        '
        'BackgroundWorker7
        '
        Me.BackgroundWorker7.WorkerSupportsCancellation = True
        '
        'BackgroundWorker8
        '
        Me.BackgroundWorker8.WorkerSupportsCancellation = True
        '
        'BackgroundWorker9
        '
        Me.BackgroundWorker9.WorkerSupportsCancellation = True
        '
        'BackgroundWorker10
        '
        Me.BackgroundWorker10.WorkerSupportsCancellation = True
        '
        'BackgroundWorker11
        '
        Me.BackgroundWorker11.WorkerSupportsCancellation = True
        '
        'BackgroundWorker12
        '
        Me.BackgroundWorker12.WorkerSupportsCancellation = True
        '
        'BackgroundWorker13
        '
        Me.BackgroundWorker13.WorkerSupportsCancellation = True
        '
        'BackgroundWorker14
        '
        Me.BackgroundWorker14.WorkerSupportsCancellation = True
        '
        'BackgroundWorker15
        '
        Me.BackgroundWorker15.WorkerSupportsCancellation = True
        '
        'BackgroundWorker16
        '
        Me.BackgroundWorker16.WorkerSupportsCancellation = True
        '
        'BackgroundWorker17
        '
        Me.BackgroundWorker17.WorkerSupportsCancellation = True
        '
        'BackgroundWorker18
        '
        Me.BackgroundWorker18.WorkerSupportsCancellation = True
        '
        'BackgroundWorker19
        '
        Me.BackgroundWorker19.WorkerSupportsCancellation = True
        '
        'BackgroundWorker20
        '
        Me.BackgroundWorker20.WorkerSupportsCancellation = True
        '
        'BackgroundWorker21
        '
        Me.BackgroundWorker21.WorkerSupportsCancellation = True
        '
        'BackgroundWorker22
        '
        Me.BackgroundWorker22.WorkerSupportsCancellation = True
        '
        'BackgroundWorker23
        '
        Me.BackgroundWorker23.WorkerSupportsCancellation = True
        '
        'BackgroundWorker24
        '
        Me.BackgroundWorker24.WorkerSupportsCancellation = True
        '
        'BackgroundWorker25
        '
        Me.BackgroundWorker25.WorkerSupportsCancellation = True
        '
        'BackgroundWorker26
        '
        Me.BackgroundWorker26.WorkerSupportsCancellation = True
        '
        'BackgroundWorker27
        '
        Me.BackgroundWorker27.WorkerSupportsCancellation = True
        '
        'BackgroundWorker28
        '
        Me.BackgroundWorker28.WorkerSupportsCancellation = True
        '
        'BackgroundWorker29
        '
        Me.BackgroundWorker29.WorkerSupportsCancellation = True
        '
        'BackgroundWorker30
        '
        Me.BackgroundWorker30.WorkerSupportsCancellation = True
        '
        'BackgroundWorker31
        '
        Me.BackgroundWorker31.WorkerSupportsCancellation = True
        '
        'BackgroundWorker32
        '
        Me.BackgroundWorker32.WorkerSupportsCancellation = True
        '
        'BackgroundWorker33
        '
        Me.BackgroundWorker33.WorkerSupportsCancellation = True
        '
        'BackgroundWorker34
        '
        Me.BackgroundWorker34.WorkerSupportsCancellation = True
        '
        'BackgroundWorker35
        '
        Me.BackgroundWorker35.WorkerSupportsCancellation = True
        '
        'BackgroundWorker36
        '
        Me.BackgroundWorker36.WorkerSupportsCancellation = True
        '
        'BackgroundWorker37
        '
        Me.BackgroundWorker37.WorkerSupportsCancellation = True
        '
        'BackgroundWorker38
        '
        Me.BackgroundWorker38.WorkerSupportsCancellation = True
        '
        'BackgroundWorker39
        '
        Me.BackgroundWorker39.WorkerSupportsCancellation = True
        '
        'BackgroundWorker40
        '
        Me.BackgroundWorker40.WorkerSupportsCancellation = True
        '
        'BackgroundWorker41
        '
        Me.BackgroundWorker41.WorkerSupportsCancellation = True
        '
        'BackgroundWorker42
        '
        Me.BackgroundWorker42.WorkerSupportsCancellation = True
        '
        'BackgroundWorker43
        '
        Me.BackgroundWorker43.WorkerSupportsCancellation = True
        '
        'BackgroundWorker44
        '
        Me.BackgroundWorker44.WorkerSupportsCancellation = True
        '
        'BackgroundWorker45
        '
        Me.BackgroundWorker45.WorkerSupportsCancellation = True
        '
        'BackgroundWorker46
        '
        Me.BackgroundWorker46.WorkerSupportsCancellation = True
        '
        'BackgroundWorker47
        '
        Me.BackgroundWorker47.WorkerSupportsCancellation = True
        '
        'BackgroundWorker48
        '
        Me.BackgroundWorker48.WorkerSupportsCancellation = True
        '
        'BackgroundWorker49
        '
        Me.BackgroundWorker49.WorkerSupportsCancellation = True
        '
        'BackgroundWorker50
        '
        Me.BackgroundWorker50.WorkerSupportsCancellation = True
        '
        'Tmr_UpdateStatus
        '
        Me.Tmr_UpdateStatus.Interval = 5000
        '
        'Lbl_Finished
        '
        Me.Lbl_Finished.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Finished.AutoSize = True
        Me.Lbl_Finished.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Finished.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Finished.Location = New System.Drawing.Point(1180, 115)
        Me.Lbl_Finished.Name = "Lbl_Finished"
        Me.Lbl_Finished.Size = New System.Drawing.Size(17, 20)
        Me.Lbl_Finished.TabIndex = 13068
        Me.Lbl_Finished.Text = "0"
        '
        'Lbl_Started
        '
        Me.Lbl_Started.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Started.AutoSize = True
        Me.Lbl_Started.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Started.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Started.Location = New System.Drawing.Point(1180, 75)
        Me.Lbl_Started.Name = "Lbl_Started"
        Me.Lbl_Started.Size = New System.Drawing.Size(17, 20)
        Me.Lbl_Started.TabIndex = 13069
        Me.Lbl_Started.Text = "0"
        '
        'Lbl_Queued
        '
        Me.Lbl_Queued.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Queued.AutoSize = True
        Me.Lbl_Queued.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Queued.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Queued.Location = New System.Drawing.Point(1180, 35)
        Me.Lbl_Queued.Name = "Lbl_Queued"
        Me.Lbl_Queued.Size = New System.Drawing.Size(17, 20)
        Me.Lbl_Queued.TabIndex = 13070
        Me.Lbl_Queued.Text = "0"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(1097, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 13071
        Me.Label1.Text = "Queued:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(1097, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 20)
        Me.Label2.TabIndex = 13072
        Me.Label2.Text = "Started:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Lime
        Me.Label3.Location = New System.Drawing.Point(1097, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 20)
        Me.Label3.TabIndex = 13073
        Me.Label3.Text = "Finished:"
        '
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(1179, 48)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13075
        Me.Panel_Setup.Visible = False
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Grd_Setup.TabIndex = 4
        '
        'Panel_Main
        '
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.Controls.Add(Me.Dt_To)
        Me.Panel_Main.Controls.Add(Me.Grd_Results)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.Label6)
        Me.Panel_Main.Controls.Add(Me.Dt_From)
        Me.Panel_Main.Controls.Add(Me.Label3)
        Me.Panel_Main.Controls.Add(Me.Label4)
        Me.Panel_Main.Controls.Add(Me.Label2)
        Me.Panel_Main.Controls.Add(Me.Label5)
        Me.Panel_Main.Controls.Add(Me.Label1)
        Me.Panel_Main.Controls.Add(Me.Cmb_Companies)
        Me.Panel_Main.Controls.Add(Me.Lbl_Queued)
        Me.Panel_Main.Controls.Add(Me.Cmb_FiscalYear)
        Me.Panel_Main.Controls.Add(Me.Lbl_Started)
        Me.Panel_Main.Controls.Add(Me.Lbl_Finished)
        Me.Panel_Main.Location = New System.Drawing.Point(0, 60)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1232, 406)
        Me.Panel_Main.TabIndex = 13076
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMMM, yyyy "
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(7, 181)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.Size = New System.Drawing.Size(224, 27)
        Me.Dt_To.TabIndex = 1
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdateMaterialCosting)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdateStoreCosting)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdateOilProcessCost)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdateTinProcessCost)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdatePlasticProcessCost)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdateFinishedStockPerpetualAvgCosting)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ProcessStockReport_Daily)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ProcessStockReport_Monthly)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_OilProcessStockReport_Item)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_TinProcessStockReport_Daily)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_PlasticProcessStockReport_Daily)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_FinishedStockReport)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_GrossProfitReport)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(236, 12)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(738, 196)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'Cmd_UpdateMaterialCosting
        '
        Me.Cmd_UpdateMaterialCosting.AutoSize = True
        Me.Cmd_UpdateMaterialCosting.BackColor = System.Drawing.Color.Crimson
        Me.Cmd_UpdateMaterialCosting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateMaterialCosting.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateMaterialCosting.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateMaterialCosting.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_UpdateMaterialCosting.Name = "Cmd_UpdateMaterialCosting"
        Me.Cmd_UpdateMaterialCosting.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_UpdateMaterialCosting.TabIndex = 0
        Me.Cmd_UpdateMaterialCosting.Text = "Update Material Cost"
        Me.Cmd_UpdateMaterialCosting.UseVisualStyleBackColor = False
        '
        'Cmd_UpdateStoreCosting
        '
        Me.Cmd_UpdateStoreCosting.AutoSize = True
        Me.Cmd_UpdateStoreCosting.BackColor = System.Drawing.Color.Crimson
        Me.Cmd_UpdateStoreCosting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateStoreCosting.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateStoreCosting.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateStoreCosting.Location = New System.Drawing.Point(3, 41)
        Me.Cmd_UpdateStoreCosting.Name = "Cmd_UpdateStoreCosting"
        Me.Cmd_UpdateStoreCosting.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_UpdateStoreCosting.TabIndex = 1
        Me.Cmd_UpdateStoreCosting.Text = "Update Store Cost"
        Me.Cmd_UpdateStoreCosting.UseVisualStyleBackColor = False
        '
        'Cmd_UpdateOilProcessCost
        '
        Me.Cmd_UpdateOilProcessCost.AutoSize = True
        Me.Cmd_UpdateOilProcessCost.BackColor = System.Drawing.Color.Crimson
        Me.Cmd_UpdateOilProcessCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateOilProcessCost.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateOilProcessCost.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateOilProcessCost.Location = New System.Drawing.Point(3, 79)
        Me.Cmd_UpdateOilProcessCost.Name = "Cmd_UpdateOilProcessCost"
        Me.Cmd_UpdateOilProcessCost.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_UpdateOilProcessCost.TabIndex = 2
        Me.Cmd_UpdateOilProcessCost.Text = "Update Oil Process Cost"
        Me.Cmd_UpdateOilProcessCost.UseVisualStyleBackColor = False
        '
        'Cmd_UpdateTinProcessCost
        '
        Me.Cmd_UpdateTinProcessCost.AutoSize = True
        Me.Cmd_UpdateTinProcessCost.BackColor = System.Drawing.Color.Crimson
        Me.Cmd_UpdateTinProcessCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateTinProcessCost.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateTinProcessCost.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateTinProcessCost.Location = New System.Drawing.Point(3, 117)
        Me.Cmd_UpdateTinProcessCost.Name = "Cmd_UpdateTinProcessCost"
        Me.Cmd_UpdateTinProcessCost.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_UpdateTinProcessCost.TabIndex = 3
        Me.Cmd_UpdateTinProcessCost.Text = "Update Tin Process Cost"
        Me.Cmd_UpdateTinProcessCost.UseVisualStyleBackColor = False
        '
        'Cmd_UpdatePlasticProcessCost
        '
        Me.Cmd_UpdatePlasticProcessCost.AutoSize = True
        Me.Cmd_UpdatePlasticProcessCost.BackColor = System.Drawing.Color.Crimson
        Me.Cmd_UpdatePlasticProcessCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdatePlasticProcessCost.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdatePlasticProcessCost.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdatePlasticProcessCost.Location = New System.Drawing.Point(3, 155)
        Me.Cmd_UpdatePlasticProcessCost.Name = "Cmd_UpdatePlasticProcessCost"
        Me.Cmd_UpdatePlasticProcessCost.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_UpdatePlasticProcessCost.TabIndex = 4
        Me.Cmd_UpdatePlasticProcessCost.Text = "Update Plastic Process Cost"
        Me.Cmd_UpdatePlasticProcessCost.UseVisualStyleBackColor = False
        '
        'Cmd_ProcessStockReport_Monthly
        '
        Me.Cmd_ProcessStockReport_Monthly.AutoSize = True
        Me.Cmd_ProcessStockReport_Monthly.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_ProcessStockReport_Monthly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ProcessStockReport_Monthly.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ProcessStockReport_Monthly.ForeColor = System.Drawing.Color.Black
        Me.Cmd_ProcessStockReport_Monthly.Location = New System.Drawing.Point(248, 79)
        Me.Cmd_ProcessStockReport_Monthly.Name = "Cmd_ProcessStockReport_Monthly"
        Me.Cmd_ProcessStockReport_Monthly.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_ProcessStockReport_Monthly.TabIndex = 7
        Me.Cmd_ProcessStockReport_Monthly.Text = "Oil Process Report (Single)"
        Me.Cmd_ProcessStockReport_Monthly.UseVisualStyleBackColor = False
        Me.Cmd_ProcessStockReport_Monthly.Visible = False
        '
        'Cmd_TinProcessStockReport_Daily
        '
        Me.Cmd_TinProcessStockReport_Daily.AutoSize = True
        Me.Cmd_TinProcessStockReport_Daily.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_TinProcessStockReport_Daily.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_TinProcessStockReport_Daily.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_TinProcessStockReport_Daily.ForeColor = System.Drawing.Color.Black
        Me.Cmd_TinProcessStockReport_Daily.Location = New System.Drawing.Point(248, 155)
        Me.Cmd_TinProcessStockReport_Daily.Name = "Cmd_TinProcessStockReport_Daily"
        Me.Cmd_TinProcessStockReport_Daily.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_TinProcessStockReport_Daily.TabIndex = 8
        Me.Cmd_TinProcessStockReport_Daily.Text = "Tin Process Report"
        Me.Cmd_TinProcessStockReport_Daily.UseVisualStyleBackColor = False
        Me.Cmd_TinProcessStockReport_Daily.Visible = False
        '
        'Cmd_PlasticProcessStockReport_Daily
        '
        Me.Cmd_PlasticProcessStockReport_Daily.AutoSize = True
        Me.Cmd_PlasticProcessStockReport_Daily.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_PlasticProcessStockReport_Daily.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PlasticProcessStockReport_Daily.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PlasticProcessStockReport_Daily.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PlasticProcessStockReport_Daily.Location = New System.Drawing.Point(493, 3)
        Me.Cmd_PlasticProcessStockReport_Daily.Name = "Cmd_PlasticProcessStockReport_Daily"
        Me.Cmd_PlasticProcessStockReport_Daily.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_PlasticProcessStockReport_Daily.TabIndex = 9
        Me.Cmd_PlasticProcessStockReport_Daily.Text = "Plastic Process Report"
        Me.Cmd_PlasticProcessStockReport_Daily.UseVisualStyleBackColor = False
        Me.Cmd_PlasticProcessStockReport_Daily.Visible = False
        '
        'Cmd_OilProcessStockReport_Item
        '
        Me.Cmd_OilProcessStockReport_Item.AutoSize = True
        Me.Cmd_OilProcessStockReport_Item.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_OilProcessStockReport_Item.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_OilProcessStockReport_Item.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_OilProcessStockReport_Item.ForeColor = System.Drawing.Color.Black
        Me.Cmd_OilProcessStockReport_Item.Location = New System.Drawing.Point(248, 117)
        Me.Cmd_OilProcessStockReport_Item.Name = "Cmd_OilProcessStockReport_Item"
        Me.Cmd_OilProcessStockReport_Item.Size = New System.Drawing.Size(239, 32)
        Me.Cmd_OilProcessStockReport_Item.TabIndex = 12
        Me.Cmd_OilProcessStockReport_Item.Text = "Oil Process Report (Itemized)"
        Me.Cmd_OilProcessStockReport_Item.UseVisualStyleBackColor = False
        Me.Cmd_OilProcessStockReport_Item.Visible = False
        '
        'rpt_UpdateCost_FE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1232, 478)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_UpdateCost_FE"
        Me.Text = "Reverse Stock Balance Report"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Main.ResumeLayout(False)
        Me.Panel_Main.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
