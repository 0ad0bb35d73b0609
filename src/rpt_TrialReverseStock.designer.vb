Partial Class rpt_TrialReverseStock
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_TrialReverseStock))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Dt_To = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Cmd_UpdateAverageCosting = New System.Windows.Forms.Button
        Me.Cmd_ShowIncomeStatement = New System.Windows.Forms.Button
        Me.Lbl_FormCaption = New System.Windows.Forms.Label
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button
        Me.Tb_Main = New System.Windows.Forms.ToolStrip
        Me.tb_Close = New System.Windows.Forms.ToolStripButton
        Me.Tb_Options = New System.Windows.Forms.ToolStripButton
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton
        Me.Grd_Results = New System.Windows.Forms.DataGridView
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker6 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker7 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker8 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker9 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker10 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker11 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker12 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker13 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker14 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker15 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker16 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker17 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker18 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker19 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker20 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker21 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker22 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker23 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker24 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker25 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker26 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker27 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker28 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker29 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker30 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker31 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker32 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker33 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker34 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker35 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker36 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker37 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker38 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker39 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker40 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker41 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker42 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker43 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker44 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker45 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker46 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker47 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker48 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker49 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker50 = New System.ComponentModel.BackgroundWorker
        Me.Tmr_UpdateStatus = New System.Windows.Forms.Timer(Me.components)
        Me.Lbl_Finished = New System.Windows.Forms.Label
        Me.Lbl_Started = New System.Windows.Forms.Label
        Me.Lbl_Queued = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel_Setup = New System.Windows.Forms.Panel
        Me.Grd_Setup = New System.Windows.Forms.DataGridView
        Me.Panel_Main = New System.Windows.Forms.Panel
        Me.Dt_From = New System.Windows.Forms.DateTimePicker
        Me.Grd_ItemLedger = New System.Windows.Forms.DataGridView
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Flp_Options = New System.Windows.Forms.FlowLayoutPanel
        Me.Tlp_SaleVoucherType = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_SaleVoucherType = New System.Windows.Forms.Label
        Me.SlcMultiCombo_SaleVoucherType = New slcMultiCombo.slcMultiCombo
        Me.Cmd_UpdateAverageCostingErrors = New System.Windows.Forms.Button
        Me.Cmd_ShowIncomeStatementWA = New System.Windows.Forms.Button
        Me.Tb_Main.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Main.SuspendLayout()
        CType(Me.Grd_ItemLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Flp_Options.SuspendLayout()
        Me.Tlp_SaleVoucherType.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMMM, yyyy "
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(178, 148)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowUpDown = True
        Me.Dt_To.Size = New System.Drawing.Size(162, 27)
        Me.Dt_To.TabIndex = 1
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 20)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "For Month Of"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(6, 35)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(365, 28)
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
        Me.Cmb_Companies.Size = New System.Drawing.Size(365, 28)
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
        'Cmd_UpdateAverageCosting
        '
        Me.Cmd_UpdateAverageCosting.AutoSize = True
        Me.Cmd_UpdateAverageCosting.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Cmd_UpdateAverageCosting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateAverageCosting.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateAverageCosting.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateAverageCosting.Location = New System.Drawing.Point(3, 44)
        Me.Cmd_UpdateAverageCosting.Name = "Cmd_UpdateAverageCosting"
        Me.Cmd_UpdateAverageCosting.Size = New System.Drawing.Size(224, 32)
        Me.Cmd_UpdateAverageCosting.TabIndex = 0
        Me.Cmd_UpdateAverageCosting.Text = "Update Average Costing"
        Me.Cmd_UpdateAverageCosting.UseVisualStyleBackColor = False
        '
        'Cmd_ShowIncomeStatement
        '
        Me.Cmd_ShowIncomeStatement.AutoSize = True
        Me.Cmd_ShowIncomeStatement.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Cmd_ShowIncomeStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowIncomeStatement.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowIncomeStatement.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowIncomeStatement.Location = New System.Drawing.Point(3, 82)
        Me.Cmd_ShowIncomeStatement.Name = "Cmd_ShowIncomeStatement"
        Me.Cmd_ShowIncomeStatement.Size = New System.Drawing.Size(224, 32)
        Me.Cmd_ShowIncomeStatement.TabIndex = 2
        Me.Cmd_ShowIncomeStatement.Text = "Show Income Statement"
        Me.Cmd_ShowIncomeStatement.UseVisualStyleBackColor = False
        Me.Cmd_ShowIncomeStatement.Visible = False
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
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close, Me.Tb_Options, Me.Tb_Setup})
        Me.Tb_Main.Location = New System.Drawing.Point(1037, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(195, 39)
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
        'Tb_Options
        '
        Me.Tb_Options.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Options.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_Options.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Options.ForeColor = System.Drawing.Color.White
        Me.Tb_Options.Image = CType(resources.GetObject("Tb_Options.Image"), System.Drawing.Image)
        Me.Tb_Options.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Options.Name = "Tb_Options"
        Me.Tb_Options.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Options.Size = New System.Drawing.Size(73, 32)
        Me.Tb_Options.Text = "Options"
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
        Me.Grd_Results.Location = New System.Drawing.Point(7, 181)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1222, 222)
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle3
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
        Me.Panel_Main.Controls.Add(Me.Dt_From)
        Me.Panel_Main.Controls.Add(Me.Grd_ItemLedger)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.Label6)
        Me.Panel_Main.Controls.Add(Me.Dt_To)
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
        Me.Panel_Main.Controls.Add(Me.Grd_Results)
        Me.Panel_Main.Location = New System.Drawing.Point(0, 60)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1232, 406)
        Me.Panel_Main.TabIndex = 13076
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMMM, yyyy "
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(8, 148)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowUpDown = True
        Me.Dt_From.Size = New System.Drawing.Size(162, 27)
        Me.Dt_From.TabIndex = 0
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Grd_ItemLedger
        '
        Me.Grd_ItemLedger.AllowUserToAddRows = False
        Me.Grd_ItemLedger.AllowUserToDeleteRows = False
        Me.Grd_ItemLedger.AllowUserToResizeRows = False
        Me.Grd_ItemLedger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemLedger.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_ItemLedger.GridColor = System.Drawing.Color.White
        Me.Grd_ItemLedger.Location = New System.Drawing.Point(815, 92)
        Me.Grd_ItemLedger.MultiSelect = False
        Me.Grd_ItemLedger.Name = "Grd_ItemLedger"
        Me.Grd_ItemLedger.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_ItemLedger.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_ItemLedger.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_ItemLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_ItemLedger.ShowCellErrors = False
        Me.Grd_ItemLedger.ShowEditingIcon = False
        Me.Grd_ItemLedger.ShowRowErrors = False
        Me.Grd_ItemLedger.Size = New System.Drawing.Size(222, 222)
        Me.Grd_ItemLedger.TabIndex = 13077
        Me.Grd_ItemLedger.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Flp_Options)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdateAverageCosting)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_UpdateAverageCostingErrors)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ShowIncomeStatement)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ShowIncomeStatementWA)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(377, 12)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(432, 163)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'Flp_Options
        '
        Me.Flp_Options.Controls.Add(Me.Tlp_SaleVoucherType)
        Me.Flp_Options.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Options.Location = New System.Drawing.Point(3, 3)
        Me.Flp_Options.Name = "Flp_Options"
        Me.Flp_Options.Size = New System.Drawing.Size(415, 35)
        Me.Flp_Options.TabIndex = 13077
        '
        'Tlp_SaleVoucherType
        '
        Me.Tlp_SaleVoucherType.AutoSize = True
        Me.Tlp_SaleVoucherType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SaleVoucherType.ColumnCount = 2
        Me.Tlp_SaleVoucherType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_SaleVoucherType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_SaleVoucherType.Controls.Add(Me.Lbl_SaleVoucherType, 0, 0)
        Me.Tlp_SaleVoucherType.Controls.Add(Me.SlcMultiCombo_SaleVoucherType, 1, 0)
        Me.Tlp_SaleVoucherType.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_SaleVoucherType.Name = "Tlp_SaleVoucherType"
        Me.Tlp_SaleVoucherType.RowCount = 1
        Me.Tlp_SaleVoucherType.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_SaleVoucherType.Size = New System.Drawing.Size(408, 26)
        Me.Tlp_SaleVoucherType.TabIndex = 1
        '
        'Lbl_SaleVoucherType
        '
        Me.Lbl_SaleVoucherType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SaleVoucherType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SaleVoucherType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SaleVoucherType.Name = "Lbl_SaleVoucherType"
        Me.Lbl_SaleVoucherType.Size = New System.Drawing.Size(119, 23)
        Me.Lbl_SaleVoucherType.TabIndex = 192
        Me.Lbl_SaleVoucherType.Text = "Sales Module"
        '
        'SlcMultiCombo_SaleVoucherType
        '
        Me.SlcMultiCombo_SaleVoucherType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_SaleVoucherType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_SaleVoucherType.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_SaleVoucherType.MyId = ""
        Me.SlcMultiCombo_SaleVoucherType.MyText = ""
        Me.SlcMultiCombo_SaleVoucherType.Name = "SlcMultiCombo_SaleVoucherType"
        Me.SlcMultiCombo_SaleVoucherType.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_SaleVoucherType.TabIndex = 193
        '
        'Cmd_UpdateAverageCostingErrors
        '
        Me.Cmd_UpdateAverageCostingErrors.AutoSize = True
        Me.Cmd_UpdateAverageCostingErrors.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_UpdateAverageCostingErrors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateAverageCostingErrors.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateAverageCostingErrors.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_UpdateAverageCostingErrors.Location = New System.Drawing.Point(233, 44)
        Me.Cmd_UpdateAverageCostingErrors.Name = "Cmd_UpdateAverageCostingErrors"
        Me.Cmd_UpdateAverageCostingErrors.Size = New System.Drawing.Size(42, 32)
        Me.Cmd_UpdateAverageCostingErrors.TabIndex = 1
        Me.Cmd_UpdateAverageCostingErrors.Text = "Err."
        Me.Cmd_UpdateAverageCostingErrors.UseVisualStyleBackColor = False
        Me.Cmd_UpdateAverageCostingErrors.Visible = False
        '
        'Cmd_ShowIncomeStatementWA
        '
        Me.Cmd_ShowIncomeStatementWA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ShowIncomeStatementWA.AutoSize = True
        Me.Cmd_ShowIncomeStatementWA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_ShowIncomeStatementWA.BackColor = System.Drawing.Color.Green
        Me.Cmd_ShowIncomeStatementWA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowIncomeStatementWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowIncomeStatementWA.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowIncomeStatementWA.Image = My.Resources.Resources.WA_36
        Me.Cmd_ShowIncomeStatementWA.Location = New System.Drawing.Point(233, 82)
        Me.Cmd_ShowIncomeStatementWA.Name = "Cmd_ShowIncomeStatementWA"
        Me.Cmd_ShowIncomeStatementWA.Size = New System.Drawing.Size(44, 44)
        Me.Cmd_ShowIncomeStatementWA.TabIndex = 13085
        Me.Cmd_ShowIncomeStatementWA.UseVisualStyleBackColor = False
        '
        'rpt_TrialReverseStock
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
        Me.Name = "rpt_TrialReverseStock"
        Me.Text = "Reverse Stock Balance Report"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Main.ResumeLayout(False)
        Me.Panel_Main.PerformLayout()
        CType(Me.Grd_ItemLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Flp_Options.ResumeLayout(False)
        Me.Flp_Options.PerformLayout()
        Me.Tlp_SaleVoucherType.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
