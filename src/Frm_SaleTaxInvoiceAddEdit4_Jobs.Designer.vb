Partial Class Frm_SaleTaxInvoiceAddEdit4_Jobs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel_SaveCancel = New System.Windows.Forms.Panel()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Cmd_SaveNew = New System.Windows.Forms.Button()
        Me.TLP_Item = New System.Windows.Forms.TableLayoutPanel()
        Me.cmb_AgainstVoucher = New System.Windows.Forms.ComboBox()
        Me.Cmb_BeamWaft = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Job = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Job = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_AgainstVoucher = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_AgainstVoucher1 = New System.Windows.Forms.Label()
        Me.Lbl_AgainstVoucher0 = New System.Windows.Forms.Label()
        Me.lbl_saletaxd_id = New System.Windows.Forms.Label()
        Me.lbl_saletaxjob_id = New System.Windows.Forms.Label()
        Me.Lbl_JobDetail = New System.Windows.Forms.Label()
        Me.Tlp_job = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_JobId = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_JobName = New System.Windows.Forms.Label()
        Me.Txt_JobId = New System.Windows.Forms.Label()
        Me.Txt_JobName = New System.Windows.Forms.Label()
        Me.Txt_JobQty = New System.Windows.Forms.Label()
        Me.Txt_JobQtyChecked = New System.Windows.Forms.Label()
        Me.Txt_JobQtyBal = New System.Windows.Forms.Label()
        Me.TLP_QtyRate = New System.Windows.Forms.TableLayoutPanel()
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
        Me.Txt_WastagePercentEditable = New System.Windows.Forms.TextBox()
        Me.Panel_SaveCancel.SuspendLayout()
        Me.TLP_Item.SuspendLayout()
        Me.Tlp_job.SuspendLayout()
        Me.TLP_QtyRate.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_SaveCancel
        '
        Me.Panel_SaveCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SaveCancel.AutoSize = True
        Me.Panel_SaveCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_Save)
        Me.Panel_SaveCancel.Controls.Add(Me.Cancel)
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_SaveNew)
        Me.Panel_SaveCancel.Location = New System.Drawing.Point(415, 397)
        Me.Panel_SaveCancel.Name = "Panel_SaveCancel"
        Me.Panel_SaveCancel.Size = New System.Drawing.Size(285, 31)
        Me.Panel_SaveCancel.TabIndex = 4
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
        Me.Cmd_Save.TabIndex = 0
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Save.UseVisualStyleBackColor = False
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
        'TLP_Item
        '
        Me.TLP_Item.AutoSize = True
        Me.TLP_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Item.ColumnCount = 2
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TLP_Item.Controls.Add(Me.Tlp_job, 1, 4)
        Me.TLP_Item.Controls.Add(Me.Lbl_JobDetail, 0, 4)
        Me.TLP_Item.Controls.Add(Me.cmb_AgainstVoucher, 1, 1)
        Me.TLP_Item.Controls.Add(Me.Cmb_BeamWaft, 1, 0)
        Me.TLP_Item.Controls.Add(Me.Label4, 0, 0)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Job, 1, 3)
        Me.TLP_Item.Controls.Add(Me.Lbl_Job, 0, 3)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_AgainstVoucher, 1, 2)
        Me.TLP_Item.Controls.Add(Me.Lbl_AgainstVoucher1, 0, 2)
        Me.TLP_Item.Controls.Add(Me.Lbl_AgainstVoucher0, 0, 1)
        Me.TLP_Item.Location = New System.Drawing.Point(9, 9)
        Me.TLP_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Item.Name = "TLP_Item"
        Me.TLP_Item.RowCount = 5
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_Item.Size = New System.Drawing.Size(412, 250)
        Me.TLP_Item.TabIndex = 5
        '
        'cmb_AgainstVoucher
        '
        Me.cmb_AgainstVoucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AgainstVoucher.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cmb_AgainstVoucher.FormattingEnabled = True
        Me.cmb_AgainstVoucher.Location = New System.Drawing.Point(125, 37)
        Me.cmb_AgainstVoucher.Name = "cmb_AgainstVoucher"
        Me.cmb_AgainstVoucher.Size = New System.Drawing.Size(277, 28)
        Me.cmb_AgainstVoucher.TabIndex = 1
        '
        'Cmb_BeamWaft
        '
        Me.Cmb_BeamWaft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BeamWaft.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Cmb_BeamWaft.FormattingEnabled = True
        Me.Cmb_BeamWaft.Items.AddRange(New Object() {"Beam", "Waft"})
        Me.Cmb_BeamWaft.Location = New System.Drawing.Point(125, 3)
        Me.Cmb_BeamWaft.Name = "Cmb_BeamWaft"
        Me.Cmb_BeamWaft.Size = New System.Drawing.Size(277, 28)
        Me.Cmb_BeamWaft.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 20)
        Me.Label4.TabIndex = 5015
        Me.Label4.Text = "Beam/Waft"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Job
        '
        Me.SlcMultiCombo_Job.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Job.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Job.Location = New System.Drawing.Point(125, 97)
        Me.SlcMultiCombo_Job.MyId = ""
        Me.SlcMultiCombo_Job.MyText = ""
        Me.SlcMultiCombo_Job.Name = "SlcMultiCombo_Job"
        Me.SlcMultiCombo_Job.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Job.TabIndex = 3
        '
        'Lbl_Job
        '
        Me.Lbl_Job.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Job.AutoSize = True
        Me.Lbl_Job.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Job.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Job.Location = New System.Drawing.Point(3, 97)
        Me.Lbl_Job.Name = "Lbl_Job"
        Me.Lbl_Job.Size = New System.Drawing.Size(32, 20)
        Me.Lbl_Job.TabIndex = 216
        Me.Lbl_Job.Text = "Job"
        '
        'SlcMultiCombo_AgainstVoucher
        '
        Me.SlcMultiCombo_AgainstVoucher.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_AgainstVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_AgainstVoucher.Location = New System.Drawing.Point(125, 71)
        Me.SlcMultiCombo_AgainstVoucher.MyId = ""
        Me.SlcMultiCombo_AgainstVoucher.MyText = ""
        Me.SlcMultiCombo_AgainstVoucher.Name = "SlcMultiCombo_AgainstVoucher"
        Me.SlcMultiCombo_AgainstVoucher.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_AgainstVoucher.TabIndex = 2
        '
        'Lbl_AgainstVoucher1
        '
        Me.Lbl_AgainstVoucher1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_AgainstVoucher1.AutoSize = True
        Me.Lbl_AgainstVoucher1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_AgainstVoucher1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher1.Location = New System.Drawing.Point(3, 71)
        Me.Lbl_AgainstVoucher1.Name = "Lbl_AgainstVoucher1"
        Me.Lbl_AgainstVoucher1.Size = New System.Drawing.Size(72, 20)
        Me.Lbl_AgainstVoucher1.TabIndex = 5017
        Me.Lbl_AgainstVoucher1.Text = "Against #"
        '
        'Lbl_AgainstVoucher0
        '
        Me.Lbl_AgainstVoucher0.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_AgainstVoucher0.AutoSize = True
        Me.Lbl_AgainstVoucher0.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_AgainstVoucher0.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher0.Location = New System.Drawing.Point(3, 41)
        Me.Lbl_AgainstVoucher0.Name = "Lbl_AgainstVoucher0"
        Me.Lbl_AgainstVoucher0.Size = New System.Drawing.Size(116, 20)
        Me.Lbl_AgainstVoucher0.TabIndex = 5014
        Me.Lbl_AgainstVoucher0.Text = "Against Voucher"
        Me.Lbl_AgainstVoucher0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_saletaxd_id
        '
        Me.lbl_saletaxd_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_saletaxd_id.AutoSize = True
        Me.lbl_saletaxd_id.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lbl_saletaxd_id.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_saletaxd_id.Location = New System.Drawing.Point(12, 362)
        Me.lbl_saletaxd_id.Name = "lbl_saletaxd_id"
        Me.lbl_saletaxd_id.Size = New System.Drawing.Size(106, 20)
        Me.lbl_saletaxd_id.TabIndex = 217
        Me.lbl_saletaxd_id.Text = "lbl_saletaxd_id"
        Me.lbl_saletaxd_id.Visible = False
        '
        'lbl_saletaxjob_id
        '
        Me.lbl_saletaxjob_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_saletaxjob_id.AutoSize = True
        Me.lbl_saletaxjob_id.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lbl_saletaxjob_id.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_saletaxjob_id.Location = New System.Drawing.Point(12, 382)
        Me.lbl_saletaxjob_id.Name = "lbl_saletaxjob_id"
        Me.lbl_saletaxjob_id.Size = New System.Drawing.Size(119, 20)
        Me.lbl_saletaxjob_id.TabIndex = 218
        Me.lbl_saletaxjob_id.Text = "lbl_saletaxjob_id"
        Me.lbl_saletaxjob_id.Visible = False
        '
        'Lbl_JobDetail
        '
        Me.Lbl_JobDetail.AutoSize = True
        Me.Lbl_JobDetail.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobDetail.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobDetail.Location = New System.Drawing.Point(0, 120)
        Me.Lbl_JobDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_JobDetail.Name = "Lbl_JobDetail"
        Me.Lbl_JobDetail.Size = New System.Drawing.Size(122, 130)
        Me.Lbl_JobDetail.TabIndex = 13080
        Me.Lbl_JobDetail.Text = "Job Detail"
        Me.Lbl_JobDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_JobDetail.Visible = False
        '
        'Tlp_job
        '
        Me.Tlp_job.AutoSize = True
        Me.Tlp_job.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_job.BackColor = System.Drawing.Color.Gainsboro
        Me.Tlp_job.ColumnCount = 2
        Me.Tlp_job.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.Tlp_job.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 206.0!))
        Me.Tlp_job.Controls.Add(Me.Label1, 0, 2)
        Me.Tlp_job.Controls.Add(Me.Lbl_JobId, 0, 0)
        Me.Tlp_job.Controls.Add(Me.Label2, 0, 4)
        Me.Tlp_job.Controls.Add(Me.Label3, 0, 3)
        Me.Tlp_job.Controls.Add(Me.Lbl_JobName, 0, 1)
        Me.Tlp_job.Controls.Add(Me.Txt_JobId, 1, 0)
        Me.Tlp_job.Controls.Add(Me.Txt_JobName, 1, 1)
        Me.Tlp_job.Controls.Add(Me.Txt_JobQty, 1, 2)
        Me.Tlp_job.Controls.Add(Me.Txt_JobQtyChecked, 1, 3)
        Me.Tlp_job.Controls.Add(Me.Txt_JobQtyBal, 1, 4)
        Me.Tlp_job.Location = New System.Drawing.Point(122, 120)
        Me.Tlp_job.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_job.Name = "Tlp_job"
        Me.Tlp_job.RowCount = 5
        Me.Tlp_job.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job.Size = New System.Drawing.Size(290, 130)
        Me.Tlp_job.TabIndex = 221
        Me.Tlp_job.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 26)
        Me.Label1.TabIndex = 218
        Me.Label1.Text = "Job Qty."
        '
        'Lbl_JobId
        '
        Me.Lbl_JobId.AutoSize = True
        Me.Lbl_JobId.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobId.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobId.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_JobId.Name = "Lbl_JobId"
        Me.Lbl_JobId.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobId.TabIndex = 13074
        Me.Lbl_JobId.Text = "Id"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 26)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "Balance Qty."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(3, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 26)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "Checked Qty."
        '
        'Lbl_JobName
        '
        Me.Lbl_JobName.AutoSize = True
        Me.Lbl_JobName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_JobName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobName.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobName.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobName.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_JobName.Name = "Lbl_JobName"
        Me.Lbl_JobName.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobName.TabIndex = 217
        Me.Lbl_JobName.Text = "Name"
        '
        'Txt_JobId
        '
        Me.Txt_JobId.AutoSize = True
        Me.Txt_JobId.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobId.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobId.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobId.Location = New System.Drawing.Point(87, 0)
        Me.Txt_JobId.Name = "Txt_JobId"
        Me.Txt_JobId.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobId.TabIndex = 13075
        Me.Txt_JobId.Text = "0"
        '
        'Txt_JobName
        '
        Me.Txt_JobName.AutoSize = True
        Me.Txt_JobName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_JobName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobName.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobName.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobName.Location = New System.Drawing.Point(87, 26)
        Me.Txt_JobName.Name = "Txt_JobName"
        Me.Txt_JobName.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobName.TabIndex = 221
        Me.Txt_JobName.Text = "-"
        '
        'Txt_JobQty
        '
        Me.Txt_JobQty.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQty.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQty.Location = New System.Drawing.Point(87, 52)
        Me.Txt_JobQty.Name = "Txt_JobQty"
        Me.Txt_JobQty.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQty.TabIndex = 221
        Me.Txt_JobQty.Text = "0"
        '
        'Txt_JobQtyChecked
        '
        Me.Txt_JobQtyChecked.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_JobQtyChecked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQtyChecked.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQtyChecked.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQtyChecked.Location = New System.Drawing.Point(87, 78)
        Me.Txt_JobQtyChecked.Name = "Txt_JobQtyChecked"
        Me.Txt_JobQtyChecked.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQtyChecked.TabIndex = 221
        Me.Txt_JobQtyChecked.Text = "0"
        '
        'Txt_JobQtyBal
        '
        Me.Txt_JobQtyBal.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobQtyBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQtyBal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQtyBal.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQtyBal.Location = New System.Drawing.Point(87, 104)
        Me.Txt_JobQtyBal.Name = "Txt_JobQtyBal"
        Me.Txt_JobQtyBal.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQtyBal.TabIndex = 221
        Me.Txt_JobQtyBal.Text = "0"
        '
        'TLP_QtyRate
        '
        Me.TLP_QtyRate.AutoSize = True
        Me.TLP_QtyRate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_QtyRate.ColumnCount = 3
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_AgainstQtyEditable, 0, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_UnitTotalQtyEditable, 2, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_TotalQtyEditable, 0, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_UnitAgainstQtyEditable, 2, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_AgainstQtyEditable, 1, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RaisePercentEditable, 0, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_TotalQtyEditable, 1, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RaiseValueEditable, 0, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_RaisePercentEditable, 1, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_RaiseQtyEditable, 1, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitRaiseEditable, 2, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastagePercentEditable, 0, 6)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitWastageEditable, 2, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastageQtyEditable, 1, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastageValueEditable, 0, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastagePercent, 1, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastagePercent, 0, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_UnitWastage, 2, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastageQty, 1, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitAgainstQty, 2, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_AgainstQty, 1, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastageValue, 0, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_AgainstQty, 0, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastagePercentEditable, 1, 6)
        Me.TLP_QtyRate.Location = New System.Drawing.Point(433, 9)
        Me.TLP_QtyRate.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_QtyRate.Name = "TLP_QtyRate"
        Me.TLP_QtyRate.RowCount = 9
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.Size = New System.Drawing.Size(256, 244)
        Me.TLP_QtyRate.TabIndex = 219
        '
        'Lbl_AgainstQtyEditable
        '
        Me.Lbl_AgainstQtyEditable.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_AgainstQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_AgainstQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AgainstQtyEditable.Location = New System.Drawing.Point(0, 218)
        Me.Lbl_AgainstQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_AgainstQtyEditable.Name = "Lbl_AgainstQtyEditable"
        Me.Lbl_AgainstQtyEditable.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_AgainstQtyEditable.TabIndex = 221
        Me.Lbl_AgainstQtyEditable.Text = "Against Qty."
        Me.Lbl_AgainstQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_AgainstQtyEditable.Visible = False
        '
        'Txt_UnitTotalQtyEditable
        '
        Me.Txt_UnitTotalQtyEditable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_UnitTotalQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_UnitTotalQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_UnitTotalQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_UnitTotalQtyEditable.Location = New System.Drawing.Point(166, 192)
        Me.Txt_UnitTotalQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_UnitTotalQtyEditable.Name = "Txt_UnitTotalQtyEditable"
        Me.Txt_UnitTotalQtyEditable.Size = New System.Drawing.Size(90, 26)
        Me.Txt_UnitTotalQtyEditable.TabIndex = 225
        Me.Txt_UnitTotalQtyEditable.Text = "Unit"
        Me.Txt_UnitTotalQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_UnitTotalQtyEditable.Visible = False
        '
        'Lbl_TotalQtyEditable
        '
        Me.Lbl_TotalQtyEditable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_TotalQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_TotalQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TotalQtyEditable.Location = New System.Drawing.Point(0, 192)
        Me.Lbl_TotalQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_TotalQtyEditable.Name = "Lbl_TotalQtyEditable"
        Me.Lbl_TotalQtyEditable.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_TotalQtyEditable.TabIndex = 223
        Me.Lbl_TotalQtyEditable.Text = "Total Qty"
        Me.Lbl_TotalQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_TotalQtyEditable.Visible = False
        '
        'Txt_UnitAgainstQtyEditable
        '
        Me.Txt_UnitAgainstQtyEditable.AutoSize = True
        Me.Txt_UnitAgainstQtyEditable.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_UnitAgainstQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_UnitAgainstQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_UnitAgainstQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_UnitAgainstQtyEditable.Location = New System.Drawing.Point(166, 218)
        Me.Txt_UnitAgainstQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_UnitAgainstQtyEditable.Name = "Txt_UnitAgainstQtyEditable"
        Me.Txt_UnitAgainstQtyEditable.Size = New System.Drawing.Size(90, 26)
        Me.Txt_UnitAgainstQtyEditable.TabIndex = 223
        Me.Txt_UnitAgainstQtyEditable.Text = "Unit"
        Me.Txt_UnitAgainstQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_UnitAgainstQtyEditable.Visible = False
        '
        'Txt_AgainstQtyEditable
        '
        Me.Txt_AgainstQtyEditable.AutoSize = True
        Me.Txt_AgainstQtyEditable.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_AgainstQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_AgainstQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_AgainstQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_AgainstQtyEditable.Location = New System.Drawing.Point(84, 218)
        Me.Txt_AgainstQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_AgainstQtyEditable.Name = "Txt_AgainstQtyEditable"
        Me.Txt_AgainstQtyEditable.Size = New System.Drawing.Size(82, 26)
        Me.Txt_AgainstQtyEditable.TabIndex = 222
        Me.Txt_AgainstQtyEditable.Text = "0.00"
        Me.Txt_AgainstQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_AgainstQtyEditable.Visible = False
        '
        'Lbl_RaisePercentEditable
        '
        Me.Lbl_RaisePercentEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RaisePercentEditable.AutoSize = True
        Me.Lbl_RaisePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RaisePercentEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RaisePercentEditable.Location = New System.Drawing.Point(3, 115)
        Me.Lbl_RaisePercentEditable.Name = "Lbl_RaisePercentEditable"
        Me.Lbl_RaisePercentEditable.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_RaisePercentEditable.TabIndex = 223
        Me.Lbl_RaisePercentEditable.Text = "Raise %"
        Me.Lbl_RaisePercentEditable.Visible = False
        '
        'Txt_TotalQtyEditable
        '
        Me.Txt_TotalQtyEditable.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_TotalQtyEditable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_TotalQtyEditable.ForeColor = System.Drawing.Color.Black
        Me.Txt_TotalQtyEditable.Location = New System.Drawing.Point(84, 192)
        Me.Txt_TotalQtyEditable.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_TotalQtyEditable.Name = "Txt_TotalQtyEditable"
        Me.Txt_TotalQtyEditable.Size = New System.Drawing.Size(82, 26)
        Me.Txt_TotalQtyEditable.TabIndex = 224
        Me.Txt_TotalQtyEditable.Text = "0.00"
        Me.Txt_TotalQtyEditable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_TotalQtyEditable.Visible = False
        '
        'Lbl_RaiseValueEditable
        '
        Me.Lbl_RaiseValueEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RaiseValueEditable.AutoSize = True
        Me.Lbl_RaiseValueEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RaiseValueEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RaiseValueEditable.Location = New System.Drawing.Point(3, 87)
        Me.Lbl_RaiseValueEditable.Name = "Lbl_RaiseValueEditable"
        Me.Lbl_RaiseValueEditable.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_RaiseValueEditable.TabIndex = 222
        Me.Lbl_RaiseValueEditable.Text = "Raise"
        Me.Lbl_RaiseValueEditable.Visible = False
        '
        'Txt_RaisePercentEditable
        '
        Me.Txt_RaisePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RaisePercentEditable.Location = New System.Drawing.Point(87, 111)
        Me.Txt_RaisePercentEditable.Name = "Txt_RaisePercentEditable"
        Me.Txt_RaisePercentEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_RaisePercentEditable.TabIndex = 12
        Me.Txt_RaisePercentEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_RaisePercentEditable.Visible = False
        '
        'Txt_RaiseQtyEditable
        '
        Me.Txt_RaiseQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RaiseQtyEditable.Location = New System.Drawing.Point(87, 83)
        Me.Txt_RaiseQtyEditable.Name = "Txt_RaiseQtyEditable"
        Me.Txt_RaiseQtyEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_RaiseQtyEditable.TabIndex = 10
        Me.Txt_RaiseQtyEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_RaiseQtyEditable.Visible = False
        '
        'Cmb_UnitRaiseEditable
        '
        Me.Cmb_UnitRaiseEditable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitRaiseEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitRaiseEditable.FormattingEnabled = True
        Me.Cmb_UnitRaiseEditable.Location = New System.Drawing.Point(169, 83)
        Me.Cmb_UnitRaiseEditable.Name = "Cmb_UnitRaiseEditable"
        Me.Cmb_UnitRaiseEditable.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitRaiseEditable.TabIndex = 11
        Me.Cmb_UnitRaiseEditable.Visible = False
        '
        'Lbl_WastagePercentEditable
        '
        Me.Lbl_WastagePercentEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_WastagePercentEditable.AutoSize = True
        Me.Lbl_WastagePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastagePercentEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WastagePercentEditable.Location = New System.Drawing.Point(3, 171)
        Me.Lbl_WastagePercentEditable.Name = "Lbl_WastagePercentEditable"
        Me.Lbl_WastagePercentEditable.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_WastagePercentEditable.TabIndex = 222
        Me.Lbl_WastagePercentEditable.Text = "Wastage %"
        Me.Lbl_WastagePercentEditable.Visible = False
        '
        'Cmb_UnitWastageEditable
        '
        Me.Cmb_UnitWastageEditable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitWastageEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitWastageEditable.FormattingEnabled = True
        Me.Cmb_UnitWastageEditable.Location = New System.Drawing.Point(169, 139)
        Me.Cmb_UnitWastageEditable.Name = "Cmb_UnitWastageEditable"
        Me.Cmb_UnitWastageEditable.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitWastageEditable.TabIndex = 14
        Me.Cmb_UnitWastageEditable.Visible = False
        '
        'Txt_WastageQtyEditable
        '
        Me.Txt_WastageQtyEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastageQtyEditable.Location = New System.Drawing.Point(87, 139)
        Me.Txt_WastageQtyEditable.Name = "Txt_WastageQtyEditable"
        Me.Txt_WastageQtyEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_WastageQtyEditable.TabIndex = 13
        Me.Txt_WastageQtyEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_WastageQtyEditable.Visible = False
        '
        'Lbl_WastageValueEditable
        '
        Me.Lbl_WastageValueEditable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_WastageValueEditable.AutoSize = True
        Me.Lbl_WastageValueEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastageValueEditable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WastageValueEditable.Location = New System.Drawing.Point(3, 143)
        Me.Lbl_WastageValueEditable.Name = "Lbl_WastageValueEditable"
        Me.Lbl_WastageValueEditable.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_WastageValueEditable.TabIndex = 221
        Me.Lbl_WastageValueEditable.Text = "Wastage"
        Me.Lbl_WastageValueEditable.Visible = False
        '
        'Txt_WastagePercent
        '
        Me.Txt_WastagePercent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_WastagePercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_WastagePercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastagePercent.ForeColor = System.Drawing.Color.Black
        Me.Txt_WastagePercent.Location = New System.Drawing.Point(84, 54)
        Me.Txt_WastagePercent.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_WastagePercent.Name = "Txt_WastagePercent"
        Me.Txt_WastagePercent.Size = New System.Drawing.Size(82, 26)
        Me.Txt_WastagePercent.TabIndex = 222
        Me.Txt_WastagePercent.Text = "0.00"
        Me.Txt_WastagePercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_WastagePercent.Visible = False
        '
        'Lbl_WastagePercent
        '
        Me.Lbl_WastagePercent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_WastagePercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_WastagePercent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastagePercent.ForeColor = System.Drawing.Color.Black
        Me.Lbl_WastagePercent.Location = New System.Drawing.Point(0, 54)
        Me.Lbl_WastagePercent.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_WastagePercent.Name = "Lbl_WastagePercent"
        Me.Lbl_WastagePercent.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_WastagePercent.TabIndex = 221
        Me.Lbl_WastagePercent.Text = "Wastage %"
        Me.Lbl_WastagePercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_WastagePercent.Visible = False
        '
        'Txt_UnitWastage
        '
        Me.Txt_UnitWastage.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_UnitWastage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_UnitWastage.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_UnitWastage.ForeColor = System.Drawing.Color.Black
        Me.Txt_UnitWastage.Location = New System.Drawing.Point(166, 28)
        Me.Txt_UnitWastage.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_UnitWastage.Name = "Txt_UnitWastage"
        Me.Txt_UnitWastage.Size = New System.Drawing.Size(90, 26)
        Me.Txt_UnitWastage.TabIndex = 221
        Me.Txt_UnitWastage.Text = "Unit"
        Me.Txt_UnitWastage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_UnitWastage.Visible = False
        '
        'Txt_WastageQty
        '
        Me.Txt_WastageQty.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_WastageQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_WastageQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastageQty.ForeColor = System.Drawing.Color.Black
        Me.Txt_WastageQty.Location = New System.Drawing.Point(84, 28)
        Me.Txt_WastageQty.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_WastageQty.Name = "Txt_WastageQty"
        Me.Txt_WastageQty.Size = New System.Drawing.Size(82, 26)
        Me.Txt_WastageQty.TabIndex = 221
        Me.Txt_WastageQty.Text = "0.00"
        Me.Txt_WastageQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Txt_WastageQty.Visible = False
        '
        'Cmb_UnitAgainstQty
        '
        Me.Cmb_UnitAgainstQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitAgainstQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitAgainstQty.FormattingEnabled = True
        Me.Cmb_UnitAgainstQty.Location = New System.Drawing.Point(169, 3)
        Me.Cmb_UnitAgainstQty.Name = "Cmb_UnitAgainstQty"
        Me.Cmb_UnitAgainstQty.Size = New System.Drawing.Size(84, 21)
        Me.Cmb_UnitAgainstQty.TabIndex = 9
        Me.Cmb_UnitAgainstQty.Visible = False
        '
        'Txt_AgainstQty
        '
        Me.Txt_AgainstQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_AgainstQty.Location = New System.Drawing.Point(87, 3)
        Me.Txt_AgainstQty.Name = "Txt_AgainstQty"
        Me.Txt_AgainstQty.Size = New System.Drawing.Size(76, 22)
        Me.Txt_AgainstQty.TabIndex = 8
        Me.Txt_AgainstQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_AgainstQty.Visible = False
        '
        'Lbl_WastageValue
        '
        Me.Lbl_WastageValue.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_WastageValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_WastageValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WastageValue.ForeColor = System.Drawing.Color.Black
        Me.Lbl_WastageValue.Location = New System.Drawing.Point(0, 28)
        Me.Lbl_WastageValue.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_WastageValue.Name = "Lbl_WastageValue"
        Me.Lbl_WastageValue.Size = New System.Drawing.Size(84, 26)
        Me.Lbl_WastageValue.TabIndex = 220
        Me.Lbl_WastageValue.Text = "Wastage"
        Me.Lbl_WastageValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_WastageValue.Visible = False
        '
        'Lbl_AgainstQty
        '
        Me.Lbl_AgainstQty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_AgainstQty.AutoSize = True
        Me.Lbl_AgainstQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_AgainstQty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstQty.Location = New System.Drawing.Point(3, 7)
        Me.Lbl_AgainstQty.Name = "Lbl_AgainstQty"
        Me.Lbl_AgainstQty.Size = New System.Drawing.Size(69, 13)
        Me.Lbl_AgainstQty.TabIndex = 220
        Me.Lbl_AgainstQty.Text = "Against Qty."
        Me.Lbl_AgainstQty.Visible = False
        '
        'Txt_WastagePercentEditable
        '
        Me.Txt_WastagePercentEditable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_WastagePercentEditable.Location = New System.Drawing.Point(87, 167)
        Me.Txt_WastagePercentEditable.Name = "Txt_WastagePercentEditable"
        Me.Txt_WastagePercentEditable.Size = New System.Drawing.Size(76, 22)
        Me.Txt_WastagePercentEditable.TabIndex = 15
        Me.Txt_WastagePercentEditable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txt_WastagePercentEditable.Visible = False
        '
        'Frm_SaleTaxInvoiceAddEdit4_Jobs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(712, 440)
        Me.Controls.Add(Me.TLP_QtyRate)
        Me.Controls.Add(Me.lbl_saletaxjob_id)
        Me.Controls.Add(Me.lbl_saletaxd_id)
        Me.Controls.Add(Me.TLP_Item)
        Me.Controls.Add(Me.Panel_SaveCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoiceAddEdit4_Jobs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_SaleTaxInvoiceAddEdit3_Jobs"
        Me.Panel_SaveCancel.ResumeLayout(False)
        Me.TLP_Item.ResumeLayout(False)
        Me.TLP_Item.PerformLayout()
        Me.Tlp_job.ResumeLayout(False)
        Me.Tlp_job.PerformLayout()
        Me.TLP_QtyRate.ResumeLayout(False)
        Me.TLP_QtyRate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
