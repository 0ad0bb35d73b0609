Partial Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoiceAddEdit4))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tlp_Item_0.Controls.Add(Me.SlcMultiCombo_GroupName, 2, 1)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_GroupName, 0, 1)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_GroupTag, 0, 2)
        Me.Tlp_Item_0.Controls.Add(Me.Txt_GroupTag, 2, 2)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_Contract, 0, 4)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_TransType, 0, 5)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_FromLocation, 0, 6)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_ToLocation, 0, 7)
        Me.Tlp_Item_0.Controls.Add(Me.Lbl_Order, 0, 8)
        Me.Tlp_Item_0.Controls.Add(Me.Cmb_QtyIMEI, 2, 0)
        Me.Tlp_Item_0.Controls.Add(Me.SlcMultiCombo_Contract, 2, 4)
        Me.Tlp_Item_0.Controls.Add(Me.Cmb_TransType, 2, 5)
        Me.Tlp_Item_0.Controls.Add(Me.SlcMultiCombo_FromLocation, 2, 6)
        Me.Tlp_Item_0.Controls.Add(Me.SlcMultiCombo_ToLocation, 2, 7)
        Me.Tlp_Item_0.Controls.Add(Me.SlcMultiCombo_Order, 2, 8)
        Me.Tlp_Item_0.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_Item_0.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Item_0.Name = "Tlp_Item_0"
        Me.Tlp_Item_0.RowCount = 9
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_0.Size = New System.Drawing.Size(410, 238)
        Me.Tlp_Item_0.TabIndex = 0
        '
        'Tlp_Job1
        '
        Me.Tlp_Job1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tlp_Job1.AutoSize = True
        Me.Tlp_Job1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Job1.ColumnCount = 3
        Me.Tlp_Job1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Job1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Job1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Job1.Controls.Add(Me.Lbl_JobDetail, 0, 3)
        Me.Tlp_Job1.Controls.Add(Me.Tlp_job1_d, 2, 3)
        Me.Tlp_Job1.Controls.Add(Me.Lbl_AgainstVoucher0, 0, 0)
        Me.Tlp_Job1.Controls.Add(Me.Lbl_AgainstVoucher1, 0, 1)
        Me.Tlp_Job1.Controls.Add(Me.Lbl_Job, 0, 2)
        Me.Tlp_Job1.Controls.Add(Me.cmb_AgainstVoucher, 2, 0)
        Me.Tlp_Job1.Controls.Add(Me.SlcMultiCombo_AgainstVoucher, 2, 1)
        Me.Tlp_Job1.Controls.Add(Me.SlcMultiCombo_Job, 2, 2)
        Me.Tlp_Job1.Location = New System.Drawing.Point(0, 238)
        Me.Tlp_Job1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Job1.Name = "Tlp_Job1"
        Me.Tlp_Job1.RowCount = 4
        Me.Tlp_Job1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job1.Size = New System.Drawing.Size(410, 263)
        Me.Tlp_Job1.TabIndex = 1
        '
        'Tlp_Job2
        '
        Me.Tlp_Job2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tlp_Job2.AutoSize = True
        Me.Tlp_Job2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Job2.ColumnCount = 3
        Me.Tlp_Job2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Job2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Job2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Job2.Controls.Add(Me.Lbl_Job2Detail, 0, 3)
        Me.Tlp_Job2.Controls.Add(Me.Tlp_job2_d, 2, 3)
        Me.Tlp_Job2.Controls.Add(Me.Lbl_Against2Voucher0, 0, 0)
        Me.Tlp_Job2.Controls.Add(Me.Lbl_Against2Voucher1, 0, 1)
        Me.Tlp_Job2.Controls.Add(Me.Lbl_Job2, 0, 2)
        Me.Tlp_Job2.Controls.Add(Me.cmb_Against2Voucher, 2, 0)
        Me.Tlp_Job2.Controls.Add(Me.SlcMultiCombo_Against2Voucher, 2, 1)
        Me.Tlp_Job2.Controls.Add(Me.SlcMultiCombo_Job2, 2, 2)
        Me.Tlp_Job2.Location = New System.Drawing.Point(0, 501)
        Me.Tlp_Job2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Job2.Name = "Tlp_Job2"
        Me.Tlp_Job2.RowCount = 4
        Me.Tlp_Job2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job2.Size = New System.Drawing.Size(410, 263)
        Me.Tlp_Job2.TabIndex = 2
        '
        'Lbl_Job2Detail
        '
        Me.Lbl_Job2Detail.AutoSize = True
        Me.Lbl_Job2Detail.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_Job2Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2Detail.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2Detail.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2Detail.Location = New System.Drawing.Point(0, 81)
        Me.Lbl_Job2Detail.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_Job2Detail.Name = "Lbl_Job2Detail"
        Me.Lbl_Job2Detail.Size = New System.Drawing.Size(100, 182)
        Me.Lbl_Job2Detail.TabIndex = 13079
        Me.Lbl_Job2Detail.Text = "Job Detail 2"
        Me.Lbl_Job2Detail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_job2_d
        '
        Me.Tlp_job2_d.AutoSize = True
        Me.Tlp_job2_d.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_job2_d.BackColor = System.Drawing.Color.Gainsboro
        Me.Tlp_job2_d.ColumnCount = 2
        Me.Tlp_job2_d.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.Tlp_job2_d.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 206.0!))
        Me.Tlp_job2_d.Controls.Add(Me.Txt_Job2Qty2, 1, 3)
        Me.Tlp_job2_d.Controls.Add(Me.Txt_Job2Qty4, 1, 2)
        Me.Tlp_job2_d.Controls.Add(Me.Lbl_Job2Qty2, 0, 3)
        Me.Tlp_job2_d.Controls.Add(Me.Lbl_Job2Qty4, 0, 2)
        Me.Tlp_job2_d.Controls.Add(Me.Lbl_Job2Qty, 0, 4)
        Me.Tlp_job2_d.Controls.Add(Me.Lbl_Job2Id, 0, 0)
        Me.Tlp_job2_d.Controls.Add(Me.Lbl_Job2QtyBal, 0, 6)
        Me.Tlp_job2_d.Controls.Add(Me.Lbl_Job2QtyChecked, 0, 5)
        Me.Tlp_job2_d.Controls.Add(Me.Lbl_Job2Name, 0, 1)
        Me.Tlp_job2_d.Controls.Add(Me.Txt_Job2Id, 1, 0)
        Me.Tlp_job2_d.Controls.Add(Me.Txt_Job2Name, 1, 1)
        Me.Tlp_job2_d.Controls.Add(Me.Txt_Job2Qty, 1, 4)
        Me.Tlp_job2_d.Controls.Add(Me.Txt_Job2QtyChecked, 1, 5)
        Me.Tlp_job2_d.Controls.Add(Me.Txt_Job2QtyBal, 1, 6)
        Me.Tlp_job2_d.Location = New System.Drawing.Point(120, 81)
        Me.Tlp_job2_d.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_job2_d.Name = "Tlp_job2_d"
        Me.Tlp_job2_d.RowCount = 7
        Me.Tlp_job2_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job2_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job2_d.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_job2_d.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_job2_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job2_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job2_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job2_d.Size = New System.Drawing.Size(290, 182)
        Me.Tlp_job2_d.TabIndex = 220
        '
        'Txt_Job2Qty2
        '
        Me.Txt_Job2Qty2.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_Job2Qty2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Job2Qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Job2Qty2.ForeColor = System.Drawing.Color.Black
        Me.Txt_Job2Qty2.Location = New System.Drawing.Point(87, 78)
        Me.Txt_Job2Qty2.Name = "Txt_Job2Qty2"
        Me.Txt_Job2Qty2.Size = New System.Drawing.Size(200, 26)
        Me.Txt_Job2Qty2.TabIndex = 222
        Me.Txt_Job2Qty2.Text = "0"
        '
        'Txt_Job2Qty4
        '
        Me.Txt_Job2Qty4.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_Job2Qty4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Job2Qty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Job2Qty4.ForeColor = System.Drawing.Color.Black
        Me.Txt_Job2Qty4.Location = New System.Drawing.Point(87, 52)
        Me.Txt_Job2Qty4.Name = "Txt_Job2Qty4"
        Me.Txt_Job2Qty4.Size = New System.Drawing.Size(200, 26)
        Me.Txt_Job2Qty4.TabIndex = 222
        Me.Txt_Job2Qty4.Text = "0"
        '
        'Lbl_Job2Qty2
        '
        Me.Lbl_Job2Qty2.AutoSize = True
        Me.Lbl_Job2Qty2.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_Job2Qty2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2Qty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2Qty2.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2Qty2.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_Job2Qty2.Name = "Lbl_Job2Qty2"
        Me.Lbl_Job2Qty2.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_Job2Qty2.TabIndex = 219
        Me.Lbl_Job2Qty2.Text = "Job Qty2."
        '
        'Lbl_Job2Qty4
        '
        Me.Lbl_Job2Qty4.AutoSize = True
        Me.Lbl_Job2Qty4.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_Job2Qty4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2Qty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2Qty4.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2Qty4.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_Job2Qty4.Name = "Lbl_Job2Qty4"
        Me.Lbl_Job2Qty4.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_Job2Qty4.TabIndex = 219
        Me.Lbl_Job2Qty4.Text = "Job Qty4."
        '
        'Lbl_Job2Qty
        '
        Me.Lbl_Job2Qty.AutoSize = True
        Me.Lbl_Job2Qty.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_Job2Qty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2Qty.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2Qty.Location = New System.Drawing.Point(3, 104)
        Me.Lbl_Job2Qty.Name = "Lbl_Job2Qty"
        Me.Lbl_Job2Qty.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_Job2Qty.TabIndex = 218
        Me.Lbl_Job2Qty.Text = "Job Qty."
        '
        'Lbl_Job2Id
        '
        Me.Lbl_Job2Id.AutoSize = True
        Me.Lbl_Job2Id.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_Job2Id.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2Id.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2Id.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2Id.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Job2Id.Name = "Lbl_Job2Id"
        Me.Lbl_Job2Id.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_Job2Id.TabIndex = 13074
        Me.Lbl_Job2Id.Text = "Id"
        '
        'Lbl_Job2QtyBal
        '
        Me.Lbl_Job2QtyBal.AutoSize = True
        Me.Lbl_Job2QtyBal.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_Job2QtyBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2QtyBal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2QtyBal.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2QtyBal.Location = New System.Drawing.Point(3, 156)
        Me.Lbl_Job2QtyBal.Name = "Lbl_Job2QtyBal"
        Me.Lbl_Job2QtyBal.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_Job2QtyBal.TabIndex = 127
        Me.Lbl_Job2QtyBal.Text = "Balance Qty."
        '
        'Lbl_Job2QtyChecked
        '
        Me.Lbl_Job2QtyChecked.AutoSize = True
        Me.Lbl_Job2QtyChecked.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_Job2QtyChecked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2QtyChecked.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2QtyChecked.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2QtyChecked.Location = New System.Drawing.Point(3, 130)
        Me.Lbl_Job2QtyChecked.Name = "Lbl_Job2QtyChecked"
        Me.Lbl_Job2QtyChecked.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_Job2QtyChecked.TabIndex = 114
        Me.Lbl_Job2QtyChecked.Text = "Checked Qty."
        '
        'Lbl_Job2Name
        '
        Me.Lbl_Job2Name.AutoSize = True
        Me.Lbl_Job2Name.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_Job2Name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Job2Name.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Job2Name.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Job2Name.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_Job2Name.Name = "Lbl_Job2Name"
        Me.Lbl_Job2Name.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_Job2Name.TabIndex = 217
        Me.Lbl_Job2Name.Text = "Name"
        '
        'Txt_Job2Id
        '
        Me.Txt_Job2Id.AutoSize = True
        Me.Txt_Job2Id.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_Job2Id.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Job2Id.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Job2Id.ForeColor = System.Drawing.Color.Black
        Me.Txt_Job2Id.Location = New System.Drawing.Point(87, 0)
        Me.Txt_Job2Id.Name = "Txt_Job2Id"
        Me.Txt_Job2Id.Size = New System.Drawing.Size(200, 26)
        Me.Txt_Job2Id.TabIndex = 13075
        Me.Txt_Job2Id.Text = "0"
        '
        'Txt_Job2Name
        '
        Me.Txt_Job2Name.AutoSize = True
        Me.Txt_Job2Name.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_Job2Name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Job2Name.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Job2Name.ForeColor = System.Drawing.Color.Black
        Me.Txt_Job2Name.Location = New System.Drawing.Point(87, 26)
        Me.Txt_Job2Name.Name = "Txt_Job2Name"
        Me.Txt_Job2Name.Size = New System.Drawing.Size(200, 26)
        Me.Txt_Job2Name.TabIndex = 221
        Me.Txt_Job2Name.Text = "-"
        '
        'Txt_Job2Qty
        '
        Me.Txt_Job2Qty.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_Job2Qty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Job2Qty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Job2Qty.ForeColor = System.Drawing.Color.Black
        Me.Txt_Job2Qty.Location = New System.Drawing.Point(87, 104)
        Me.Txt_Job2Qty.Name = "Txt_Job2Qty"
        Me.Txt_Job2Qty.Size = New System.Drawing.Size(200, 26)
        Me.Txt_Job2Qty.TabIndex = 221
        Me.Txt_Job2Qty.Text = "0"
        '
        'Txt_Job2QtyChecked
        '
        Me.Txt_Job2QtyChecked.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_Job2QtyChecked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Job2QtyChecked.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Job2QtyChecked.ForeColor = System.Drawing.Color.Black
        Me.Txt_Job2QtyChecked.Location = New System.Drawing.Point(87, 130)
        Me.Txt_Job2QtyChecked.Name = "Txt_Job2QtyChecked"
        Me.Txt_Job2QtyChecked.Size = New System.Drawing.Size(200, 26)
        Me.Txt_Job2QtyChecked.TabIndex = 221
        Me.Txt_Job2QtyChecked.Text = "0"
        '
        'Txt_Job2QtyBal
        '
        Me.Txt_Job2QtyBal.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_Job2QtyBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Job2QtyBal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Job2QtyBal.ForeColor = System.Drawing.Color.Black
        Me.Txt_Job2QtyBal.Location = New System.Drawing.Point(87, 156)
        Me.Txt_Job2QtyBal.Name = "Txt_Job2QtyBal"
        Me.Txt_Job2QtyBal.Size = New System.Drawing.Size(200, 26)
        Me.Txt_Job2QtyBal.TabIndex = 221
        Me.Txt_Job2QtyBal.Text = "0"
        '
        'Lbl_Against2Voucher0
        '
        Me.Lbl_Against2Voucher0.AutoSize = True
        Me.Lbl_Against2Voucher0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Against2Voucher0.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Against2Voucher0.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Against2Voucher0.Name = "Lbl_Against2Voucher0"
        Me.Lbl_Against2Voucher0.Size = New System.Drawing.Size(93, 15)
        Me.Lbl_Against2Voucher0.TabIndex = 5013
        Me.Lbl_Against2Voucher0.Text = "Against Voucher"
        '
        'Lbl_Against2Voucher1
        '
        Me.Lbl_Against2Voucher1.AutoSize = True
        Me.Lbl_Against2Voucher1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Against2Voucher1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Against2Voucher1.Location = New System.Drawing.Point(3, 29)
        Me.Lbl_Against2Voucher1.Name = "Lbl_Against2Voucher1"
        Me.Lbl_Against2Voucher1.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_Against2Voucher1.TabIndex = 5016
        Me.Lbl_Against2Voucher1.Text = "Against #"
        '
        'Lbl_Job2
        '
        Me.Lbl_Job2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Job2.AutoSize = True
        Me.Lbl_Job2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Job2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Job2.Location = New System.Drawing.Point(3, 61)
        Me.Lbl_Job2.Name = "Lbl_Job2"
        Me.Lbl_Job2.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_Job2.TabIndex = 215
        Me.Lbl_Job2.Text = "Job"
        '
        'cmb_Against2Voucher
        '
        Me.cmb_Against2Voucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Against2Voucher.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Against2Voucher.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmb_Against2Voucher.FormattingEnabled = True
        Me.cmb_Against2Voucher.Location = New System.Drawing.Point(123, 3)
        Me.cmb_Against2Voucher.Name = "cmb_Against2Voucher"
        Me.cmb_Against2Voucher.Size = New System.Drawing.Size(279, 23)
        Me.cmb_Against2Voucher.TabIndex = 0
        '
        'SlcMultiCombo_Against2Voucher
        '
        Me.SlcMultiCombo_Against2Voucher.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Against2Voucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Against2Voucher.Location = New System.Drawing.Point(123, 32)
        Me.SlcMultiCombo_Against2Voucher.MyId = ""
        Me.SlcMultiCombo_Against2Voucher.MyText = ""
        Me.SlcMultiCombo_Against2Voucher.Name = "SlcMultiCombo_Against2Voucher"
        Me.SlcMultiCombo_Against2Voucher.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Against2Voucher.TabIndex = 1
        '
        'SlcMultiCombo_Job2
        '
        Me.SlcMultiCombo_Job2.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Job2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Job2.Location = New System.Drawing.Point(123, 58)
        Me.SlcMultiCombo_Job2.MyId = ""
        Me.SlcMultiCombo_Job2.MyText = ""
        Me.SlcMultiCombo_Job2.Name = "SlcMultiCombo_Job2"
        Me.SlcMultiCombo_Job2.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Job2.TabIndex = 2
        '
        'Panel_Serial
        '
        Me.Panel_Serial.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Serial.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Serial.Controls.Add(Me.Tb_Serial)
        Me.Panel_Serial.Controls.Add(Me.Grd_Serial)
        Me.Panel_Serial.Controls.Add(Me.Lbl_HeadingSerial)
        Me.Panel_Serial.Location = New System.Drawing.Point(1123, 565)
        Me.Panel_Serial.Name = "Panel_Serial"
        Me.Panel_Serial.Size = New System.Drawing.Size(423, 234)
        Me.Panel_Serial.TabIndex = 7
        '
        'Tb_Serial
        '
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
        '
        'Tb_SerialAdd
        '
        Me.Tb_SerialAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_SerialAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SerialAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_SerialAdd.Image = CType(resources.GetObject("Tb_SerialAdd.Image"), System.Drawing.Image)
        Me.Tb_SerialAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SerialAdd.Name = "Tb_SerialAdd"
        Me.Tb_SerialAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SerialAdd.Text = "&Add"
        '
        'Tb_SerialDelete
        '
        Me.Tb_SerialDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_SerialDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SerialDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_SerialDelete.Image = CType(resources.GetObject("Tb_SerialDelete.Image"), System.Drawing.Image)
        Me.Tb_SerialDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SerialDelete.Name = "Tb_SerialDelete"
        Me.Tb_SerialDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_SerialDelete.Text = "&Delete"
        '
        'Tb_SerialEdit
        '
        Me.Tb_SerialEdit.BackColor = System.Drawing.Color.DimGray
        Me.Tb_SerialEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SerialEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_SerialEdit.Image = CType(resources.GetObject("Tb_SerialEdit.Image"), System.Drawing.Image)
        Me.Tb_SerialEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SerialEdit.Name = "Tb_SerialEdit"
        Me.Tb_SerialEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SerialEdit.Text = "&Edit"
        '
        'Grd_Serial
        '
        Me.Grd_Serial.AllowUserToAddRows = False
        Me.Grd_Serial.AllowUserToDeleteRows = False
        Me.Grd_Serial.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Serial.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Serial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Serial.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Serial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_Serial.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_Serial.Location = New System.Drawing.Point(6, 31)
        Me.Grd_Serial.MultiSelect = False
        Me.Grd_Serial.Name = "Grd_Serial"
        Me.Grd_Serial.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Serial.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Serial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Serial.Size = New System.Drawing.Size(415, 194)
        Me.Grd_Serial.TabIndex = 5006
        '
        'Lbl_HeadingSerial
        '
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
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Pics.AutoSize = True
        Me.Panel_Pics.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Pics.Controls.Add(Me.Pic_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(1716, 3)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(302, 336)
        Me.Panel_Pics.TabIndex = 9
        '
        'Pic_Pics
        '
        Me.Pic_Pics.Location = New System.Drawing.Point(3, 155)
        Me.Pic_Pics.Name = "Pic_Pics"
        Me.Pic_Pics.Size = New System.Drawing.Size(296, 178)
        Me.Pic_Pics.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic_Pics.TabIndex = 5009
        Me.Pic_Pics.TabStop = False
        '
        'Grd_Pics
        '
        Me.Grd_Pics.AllowUserToAddRows = False
        Me.Grd_Pics.AllowUserToDeleteRows = False
        Me.Grd_Pics.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Pics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Pics.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Pics.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_Pics.DefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_Pics.Location = New System.Drawing.Point(3, 32)
        Me.Grd_Pics.MultiSelect = False
        Me.Grd_Pics.Name = "Grd_Pics"
        Me.Grd_Pics.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Pics.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Pics.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Pics.Size = New System.Drawing.Size(296, 121)
        Me.Grd_Pics.TabIndex = 5006
        '
        'Lbl_Pics
        '
        Me.Lbl_Pics.BackColor = System.Drawing.Color.Gold
        Me.Lbl_Pics.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Pics.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Pics.Location = New System.Drawing.Point(4, 5)
        Me.Lbl_Pics.Name = "Lbl_Pics"
        Me.Lbl_Pics.Size = New System.Drawing.Size(295, 24)
        Me.Lbl_Pics.TabIndex = 5008
        Me.Lbl_Pics.Text = "Attachments"
        Me.Lbl_Pics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_StockInHand
        '
        Me.Panel_StockInHand.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_StockInHand.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_StockInHand.Controls.Add(Me.Grd_StockInHand)
        Me.Panel_StockInHand.Controls.Add(Me.Label10)
        Me.Panel_StockInHand.Location = New System.Drawing.Point(1766, 345)
        Me.Panel_StockInHand.Name = "Panel_StockInHand"
        Me.Panel_StockInHand.Size = New System.Drawing.Size(202, 280)
        Me.Panel_StockInHand.TabIndex = 10
        '
        'Grd_StockInHand
        '
        Me.Grd_StockInHand.AllowUserToAddRows = False
        Me.Grd_StockInHand.AllowUserToDeleteRows = False
        Me.Grd_StockInHand.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_StockInHand.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_StockInHand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_StockInHand.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_StockInHand.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_StockInHand.DefaultCellStyle = DataGridViewCellStyle8
        Me.Grd_StockInHand.Location = New System.Drawing.Point(7, 31)
        Me.Grd_StockInHand.MultiSelect = False
        Me.Grd_StockInHand.Name = "Grd_StockInHand"
        Me.Grd_StockInHand.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_StockInHand.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_StockInHand.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_StockInHand.Size = New System.Drawing.Size(191, 247)
        Me.Grd_StockInHand.TabIndex = 5006
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.DarkGreen
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(6, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(193, 22)
        Me.Label10.TabIndex = 5008
        Me.Label10.Text = "Stock in Hand"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_StockPending
        '
        Me.Panel_StockPending.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_StockPending.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_StockPending.Controls.Add(Me.SplitContainer1)
        Me.Panel_StockPending.Controls.Add(Me.Label13)
        Me.Panel_StockPending.Location = New System.Drawing.Point(1596, 631)
        Me.Panel_StockPending.Name = "Panel_StockPending"
        Me.Panel_StockPending.Size = New System.Drawing.Size(543, 280)
        Me.Panel_StockPending.TabIndex = 11
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(9, 30)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Grd_StockInTransit_M)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Grd_StockInTransit_D)
        Me.SplitContainer1.Size = New System.Drawing.Size(528, 247)
        Me.SplitContainer1.SplitterDistance = 176
        Me.SplitContainer1.TabIndex = 5010
        '
        'Grd_StockInTransit_M
        '
        Me.Grd_StockInTransit_M.AllowUserToAddRows = False
        Me.Grd_StockInTransit_M.AllowUserToDeleteRows = False
        Me.Grd_StockInTransit_M.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_StockInTransit_M.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_StockInTransit_M.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.Grd_StockInTransit_M.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_StockInTransit_M.DefaultCellStyle = DataGridViewCellStyle11
        Me.Grd_StockInTransit_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_StockInTransit_M.Location = New System.Drawing.Point(0, 0)
        Me.Grd_StockInTransit_M.MultiSelect = False
        Me.Grd_StockInTransit_M.Name = "Grd_StockInTransit_M"
        Me.Grd_StockInTransit_M.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_StockInTransit_M.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.Grd_StockInTransit_M.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_StockInTransit_M.Size = New System.Drawing.Size(176, 247)
        Me.Grd_StockInTransit_M.TabIndex = 5006
        '
        'Grd_StockInTransit_D
        '
        Me.Grd_StockInTransit_D.AllowUserToAddRows = False
        Me.Grd_StockInTransit_D.AllowUserToDeleteRows = False
        Me.Grd_StockInTransit_D.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_StockInTransit_D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_StockInTransit_D.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.Grd_StockInTransit_D.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_StockInTransit_D.DefaultCellStyle = DataGridViewCellStyle14
        Me.Grd_StockInTransit_D.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_StockInTransit_D.Location = New System.Drawing.Point(0, 0)
        Me.Grd_StockInTransit_D.MultiSelect = False
        Me.Grd_StockInTransit_D.Name = "Grd_StockInTransit_D"
        Me.Grd_StockInTransit_D.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_StockInTransit_D.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.Grd_StockInTransit_D.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_StockInTransit_D.Size = New System.Drawing.Size(348, 247)
        Me.Grd_StockInTransit_D.TabIndex = 5009
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.DarkOrange
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(6, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(534, 22)
        Me.Label13.TabIndex = 5008
        Me.Label13.Text = "Stock in Transit"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Location = New System.Drawing.Point(34, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1707, 731)
        Me.Panel1.TabIndex = 218
        '
        'Frm_SaleTaxInvoiceAddEdit4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(1924, 1061)
        Me.ControlBox = False
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Txt_DcdId)
        Me.Controls.Add(Me.Txt_SaleTaxdId)
        Me.Controls.Add(Me.Txt_Seq)
        Me.Controls.Add(Me.Grd_RecentTransactions)
        Me.Controls.Add(Me.Lbl_Id)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoiceAddEdit4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_SaleTaxInvoiceAddEdit"
        Me.TLP_Item.ResumeLayout(False)
        Me.TLP_Item.PerformLayout()
        Me.Tlp_job1_d.ResumeLayout(False)
        Me.Tlp_job1_d.PerformLayout()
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
        Me.Tlp_Item_0.ResumeLayout(False)
        Me.Tlp_Item_0.PerformLayout()
        Me.Tlp_Job1.ResumeLayout(False)
        Me.Tlp_Job1.PerformLayout()
        Me.Tlp_Job2.ResumeLayout(False)
        Me.Tlp_Job2.PerformLayout()
        Me.Tlp_job2_d.ResumeLayout(False)
        Me.Tlp_job2_d.PerformLayout()
        Me.Panel_Serial.ResumeLayout(False)
        Me.Panel_Serial.PerformLayout()
        Me.Tb_Serial.ResumeLayout(False)
        Me.Tb_Serial.PerformLayout()
        CType(Me.Grd_Serial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Pics.ResumeLayout(False)
        Me.Panel_Pics.PerformLayout()
        CType(Me.Pic_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_StockInHand.ResumeLayout(False)
        CType(Me.Grd_StockInHand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_StockPending.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Grd_StockInTransit_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_StockInTransit_D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
