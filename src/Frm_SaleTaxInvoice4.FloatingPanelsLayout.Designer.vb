Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice4))
        '
        'Txt_TransporterBalance
        '
        Me.Txt_TransporterBalance.BackColor = System.Drawing.Color.DarkBlue
        Me.Txt_TransporterBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TransporterBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Txt_TransporterBalance.ForeColor = System.Drawing.Color.White
        Me.Txt_TransporterBalance.Location = New System.Drawing.Point(163, 26)
        Me.Txt_TransporterBalance.Name = "Txt_TransporterBalance"
        Me.Txt_TransporterBalance.Size = New System.Drawing.Size(194, 30)
        Me.Txt_TransporterBalance.TabIndex = 13090
        Me.Txt_TransporterBalance.Text = "0.00"
        Me.Txt_TransporterBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_TransporterBalance
        '
        Me.Lbl_TransporterBalance.AutoSize = True
        Me.Lbl_TransporterBalance.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_TransporterBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TransporterBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransporterBalance.ForeColor = System.Drawing.Color.White
        Me.Lbl_TransporterBalance.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_TransporterBalance.Name = "Lbl_TransporterBalance"
        Me.Lbl_TransporterBalance.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_TransporterBalance.TabIndex = 13090
        Me.Lbl_TransporterBalance.Text = "Transporter Balance"
        '
        'Lbl_TotalTransport
        '
        Me.Lbl_TotalTransport.AutoSize = True
        Me.Lbl_TotalTransport.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_TotalTransport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalTransport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lbl_TotalTransport.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalTransport.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalTransport.Name = "Lbl_TotalTransport"
        Me.Lbl_TotalTransport.Size = New System.Drawing.Size(154, 26)
        Me.Lbl_TotalTransport.TabIndex = 201
        Me.Lbl_TotalTransport.Text = "Total Transport"
        '
        'Txt_TotalTransport
        '
        Me.Txt_TotalTransport.AutoSize = True
        Me.Txt_TotalTransport.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Txt_TotalTransport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalTransport.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Txt_TotalTransport.ForeColor = System.Drawing.Color.Black
        Me.Txt_TotalTransport.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalTransport.Name = "Txt_TotalTransport"
        Me.Txt_TotalTransport.Size = New System.Drawing.Size(194, 26)
        Me.Txt_TotalTransport.TabIndex = 13091
        Me.Txt_TotalTransport.Text = "0.00"
        Me.Txt_TotalTransport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Last3Trans
        '
        Me.Panel_Last3Trans.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Last3Trans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Last3Trans.Controls.Add(Me.Grd_Last3Trans)
        Me.Panel_Last3Trans.Controls.Add(Me.Cmd_Last3Trans)
        Me.Panel_Last3Trans.Controls.Add(Me.Lbl_Last3Trans)
        Me.Panel_Last3Trans.Location = New System.Drawing.Point(715, 232)
        Me.Panel_Last3Trans.Name = "Panel_Last3Trans"
        Me.Panel_Last3Trans.Size = New System.Drawing.Size(397, 173)
        Me.Panel_Last3Trans.TabIndex = 13091
        '
        'Grd_Last3Trans
        '
        Me.Grd_Last3Trans.AllowUserToAddRows = False
        Me.Grd_Last3Trans.AllowUserToDeleteRows = False
        Me.Grd_Last3Trans.AllowUserToResizeColumns = False
        Me.Grd_Last3Trans.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Last3Trans.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Last3Trans.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Last3Trans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Last3Trans.Location = New System.Drawing.Point(3, 23)
        Me.Grd_Last3Trans.MultiSelect = False
        Me.Grd_Last3Trans.Name = "Grd_Last3Trans"
        Me.Grd_Last3Trans.ReadOnly = True
        Me.Grd_Last3Trans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Last3Trans.Size = New System.Drawing.Size(389, 148)
        Me.Grd_Last3Trans.TabIndex = 195
        '
        'Cmd_Last3Trans
        '
        Me.Cmd_Last3Trans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Last3Trans.AutoSize = True
        Me.Cmd_Last3Trans.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Last3Trans.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Last3Trans.Location = New System.Drawing.Point(374, 0)
        Me.Cmd_Last3Trans.Name = "Cmd_Last3Trans"
        Me.Cmd_Last3Trans.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_Last3Trans.TabIndex = 194
        Me.Cmd_Last3Trans.Text = "X"
        Me.Cmd_Last3Trans.UseVisualStyleBackColor = True
        '
        'Lbl_Last3Trans
        '
        Me.Lbl_Last3Trans.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_Last3Trans.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Last3Trans.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_Last3Trans.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Last3Trans.Name = "Lbl_Last3Trans"
        Me.Lbl_Last3Trans.Size = New System.Drawing.Size(394, 20)
        Me.Lbl_Last3Trans.TabIndex = 193
        Me.Lbl_Last3Trans.Text = "Last Transactions"
        Me.Lbl_Last3Trans.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Job
        '
        Me.Panel_Job.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Job.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Job.Controls.Add(Me.Tb_Job)
        Me.Panel_Job.Controls.Add(Me.Grd_Job)
        Me.Panel_Job.Controls.Add(Me.Lbl_HeadingJob)
        Me.Panel_Job.Location = New System.Drawing.Point(613, 201)
        Me.Panel_Job.Name = "Panel_Job"
        Me.Panel_Job.Size = New System.Drawing.Size(260, 234)
        Me.Panel_Job.TabIndex = 13089
        '
        'Tb_Job
        '
        Me.Tb_Job.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Job.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Job.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Job.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Job.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_JobAdd, Me.Tb_JobDelete, Me.Tb_JobEdit})
        Me.Tb_Job.Location = New System.Drawing.Point(149, 3)
        Me.Tb_Job.Name = "Tb_Job"
        Me.Tb_Job.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Job.TabIndex = 5007
        Me.Tb_Job.Text = "ToolStrip3"
        '
        'Tb_JobAdd
        '
        Me.Tb_JobAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_JobAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_JobAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_JobAdd.Image = CType(resources.GetObject("Tb_JobAdd.Image"), System.Drawing.Image)
        Me.Tb_JobAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_JobAdd.Name = "Tb_JobAdd"
        Me.Tb_JobAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_JobAdd.Text = "Add"
        '
        'Tb_JobDelete
        '
        Me.Tb_JobDelete.BackColor = System.Drawing.Color.Silver
        Me.Tb_JobDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_JobDelete.ForeColor = System.Drawing.Color.Black
        Me.Tb_JobDelete.Image = CType(resources.GetObject("Tb_JobDelete.Image"), System.Drawing.Image)
        Me.Tb_JobDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_JobDelete.Name = "Tb_JobDelete"
        Me.Tb_JobDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_JobDelete.Text = "Delete"
        '
        'Tb_JobEdit
        '
        Me.Tb_JobEdit.BackColor = System.Drawing.Color.DimGray
        Me.Tb_JobEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_JobEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_JobEdit.Image = CType(resources.GetObject("Tb_JobEdit.Image"), System.Drawing.Image)
        Me.Tb_JobEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_JobEdit.Name = "Tb_JobEdit"
        Me.Tb_JobEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_JobEdit.Text = "Edit"
        '
        'Grd_Job
        '
        Me.Grd_Job.AllowUserToAddRows = False
        Me.Grd_Job.AllowUserToDeleteRows = False
        Me.Grd_Job.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Job.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Job.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Job.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Job.Location = New System.Drawing.Point(6, 31)
        Me.Grd_Job.MultiSelect = False
        Me.Grd_Job.Name = "Grd_Job"
        Me.Grd_Job.ReadOnly = True
        Me.Grd_Job.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Job.Size = New System.Drawing.Size(252, 194)
        Me.Grd_Job.TabIndex = 5006
        '
        'Lbl_HeadingJob
        '
        Me.Lbl_HeadingJob.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingJob.BackColor = System.Drawing.Color.Gold
        Me.Lbl_HeadingJob.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingJob.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_HeadingJob.Location = New System.Drawing.Point(6, 4)
        Me.Lbl_HeadingJob.Name = "Lbl_HeadingJob"
        Me.Lbl_HeadingJob.Size = New System.Drawing.Size(251, 22)
        Me.Lbl_HeadingJob.TabIndex = 5008
        Me.Lbl_HeadingJob.Text = "Input(s)"
        Me.Lbl_HeadingJob.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_Qt2100Resize
        '
        Me.Cmd_Qt2100Resize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Qt2100Resize.AutoSize = True
        Me.Cmd_Qt2100Resize.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Qt2100Resize.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Qt2100Resize.Location = New System.Drawing.Point(545, 15)
        Me.Cmd_Qt2100Resize.Name = "Cmd_Qt2100Resize"
        Me.Cmd_Qt2100Resize.Size = New System.Drawing.Size(25, 20)
        Me.Cmd_Qt2100Resize.TabIndex = 195
        Me.Cmd_Qt2100Resize.Text = "<>"
        Me.Cmd_Qt2100Resize.UseVisualStyleBackColor = True
        '
        'Panel_ItemComparison
        '
        Me.Panel_ItemComparison.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_ItemComparison.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ItemComparison.Controls.Add(Me.Grd_ItemComparison)
        Me.Panel_ItemComparison.Controls.Add(Me.Cmd_ItemComparisonShowHide)
        Me.Panel_ItemComparison.Controls.Add(Me.Lbl_ItemComparison)
        Me.Panel_ItemComparison.Location = New System.Drawing.Point(197, 216)
        Me.Panel_ItemComparison.Name = "Panel_ItemComparison"
        Me.Panel_ItemComparison.Size = New System.Drawing.Size(397, 173)
        Me.Panel_ItemComparison.TabIndex = 13074
        '
        'Grd_ItemComparison
        '
        Me.Grd_ItemComparison.AllowUserToAddRows = False
        Me.Grd_ItemComparison.AllowUserToDeleteRows = False
        Me.Grd_ItemComparison.AllowUserToResizeColumns = False
        Me.Grd_ItemComparison.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemComparison.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemComparison.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemComparison.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemComparison.Location = New System.Drawing.Point(3, 23)
        Me.Grd_ItemComparison.MultiSelect = False
        Me.Grd_ItemComparison.Name = "Grd_ItemComparison"
        Me.Grd_ItemComparison.ReadOnly = True
        Me.Grd_ItemComparison.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemComparison.Size = New System.Drawing.Size(389, 148)
        Me.Grd_ItemComparison.TabIndex = 195
        '
        'Cmd_ItemComparisonShowHide
        '
        Me.Cmd_ItemComparisonShowHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ItemComparisonShowHide.AutoSize = True
        Me.Cmd_ItemComparisonShowHide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_ItemComparisonShowHide.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemComparisonShowHide.Location = New System.Drawing.Point(374, 0)
        Me.Cmd_ItemComparisonShowHide.Name = "Cmd_ItemComparisonShowHide"
        Me.Cmd_ItemComparisonShowHide.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_ItemComparisonShowHide.TabIndex = 194
        Me.Cmd_ItemComparisonShowHide.Text = "X"
        Me.Cmd_ItemComparisonShowHide.UseVisualStyleBackColor = True
        '
        'Lbl_ItemComparison
        '
        Me.Lbl_ItemComparison.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ItemComparison.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemComparison.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemComparison.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_ItemComparison.Name = "Lbl_ItemComparison"
        Me.Lbl_ItemComparison.Size = New System.Drawing.Size(394, 20)
        Me.Lbl_ItemComparison.TabIndex = 193
        Me.Lbl_ItemComparison.Text = "Item Comparison"
        Me.Lbl_ItemComparison.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_LinkedTrans
        '
        Me.Panel_LinkedTrans.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_LinkedTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_LinkedTrans.Controls.Add(Me.Tab_LinkedTrans)
        Me.Panel_LinkedTrans.Controls.Add(Me.Cmd_LinkedTransShowHide)
        Me.Panel_LinkedTrans.Controls.Add(Me.Lbl_LinkedTrans)
        Me.Panel_LinkedTrans.Location = New System.Drawing.Point(726, 232)
        Me.Panel_LinkedTrans.Name = "Panel_LinkedTrans"
        Me.Panel_LinkedTrans.Size = New System.Drawing.Size(448, 350)
        Me.Panel_LinkedTrans.TabIndex = 13080
        '
        'Tab_LinkedTrans
        '
        Me.Tab_LinkedTrans.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_LinkedTrans.Controls.Add(Me.Tab_LinkedTransGen)
        Me.Tab_LinkedTrans.Controls.Add(Me.Tab_LinkedTransItem)
        Me.Tab_LinkedTrans.Location = New System.Drawing.Point(2, 22)
        Me.Tab_LinkedTrans.Name = "Tab_LinkedTrans"
        Me.Tab_LinkedTrans.SelectedIndex = 0
        Me.Tab_LinkedTrans.Size = New System.Drawing.Size(445, 323)
        Me.Tab_LinkedTrans.TabIndex = 197
        '
        'Tab_LinkedTransGen
        '
        Me.Tab_LinkedTransGen.Controls.Add(Me.Grd_LinkedTransM)
        Me.Tab_LinkedTransGen.Controls.Add(Me.Grd_LinkedTransD)
        Me.Tab_LinkedTransGen.Location = New System.Drawing.Point(4, 29)
        Me.Tab_LinkedTransGen.Name = "Tab_LinkedTransGen"
        Me.Tab_LinkedTransGen.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_LinkedTransGen.Size = New System.Drawing.Size(437, 290)
        Me.Tab_LinkedTransGen.TabIndex = 0
        Me.Tab_LinkedTransGen.Text = "General"
        Me.Tab_LinkedTransGen.UseVisualStyleBackColor = True
        '
        'Grd_LinkedTransM
        '
        Me.Grd_LinkedTransM.AllowUserToAddRows = False
        Me.Grd_LinkedTransM.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransM.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_LinkedTransM.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransM.Location = New System.Drawing.Point(0, 0)
        Me.Grd_LinkedTransM.MultiSelect = False
        Me.Grd_LinkedTransM.Name = "Grd_LinkedTransM"
        Me.Grd_LinkedTransM.ReadOnly = True
        Me.Grd_LinkedTransM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransM.Size = New System.Drawing.Size(435, 170)
        Me.Grd_LinkedTransM.TabIndex = 195
        '
        'Grd_LinkedTransD
        '
        Me.Grd_LinkedTransD.AllowUserToAddRows = False
        Me.Grd_LinkedTransD.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransD.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_LinkedTransD.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransD.Location = New System.Drawing.Point(0, 177)
        Me.Grd_LinkedTransD.MultiSelect = False
        Me.Grd_LinkedTransD.Name = "Grd_LinkedTransD"
        Me.Grd_LinkedTransD.ReadOnly = True
        Me.Grd_LinkedTransD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransD.Size = New System.Drawing.Size(435, 106)
        Me.Grd_LinkedTransD.TabIndex = 196
        '
        'Tab_LinkedTransItem
        '
        Me.Tab_LinkedTransItem.Controls.Add(Me.Grd_LinkedTransItemM)
        Me.Tab_LinkedTransItem.Controls.Add(Me.Grd_LinkedTransItemD)
        Me.Tab_LinkedTransItem.Location = New System.Drawing.Point(4, 29)
        Me.Tab_LinkedTransItem.Name = "Tab_LinkedTransItem"
        Me.Tab_LinkedTransItem.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_LinkedTransItem.Size = New System.Drawing.Size(437, 290)
        Me.Tab_LinkedTransItem.TabIndex = 1
        Me.Tab_LinkedTransItem.Text = "Item"
        Me.Tab_LinkedTransItem.UseVisualStyleBackColor = True
        '
        'Grd_LinkedTransItemM
        '
        Me.Grd_LinkedTransItemM.AllowUserToAddRows = False
        Me.Grd_LinkedTransItemM.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransItemM.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransItemM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_LinkedTransItemM.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransItemM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransItemM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransItemM.Location = New System.Drawing.Point(0, 0)
        Me.Grd_LinkedTransItemM.MultiSelect = False
        Me.Grd_LinkedTransItemM.Name = "Grd_LinkedTransItemM"
        Me.Grd_LinkedTransItemM.ReadOnly = True
        Me.Grd_LinkedTransItemM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransItemM.Size = New System.Drawing.Size(435, 970)
        Me.Grd_LinkedTransItemM.TabIndex = 197
        '
        'Grd_LinkedTransItemD
        '
        Me.Grd_LinkedTransItemD.AllowUserToAddRows = False
        Me.Grd_LinkedTransItemD.AllowUserToDeleteRows = False
        Me.Grd_LinkedTransItemD.AllowUserToResizeColumns = False
        Me.Grd_LinkedTransItemD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_LinkedTransItemD.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransItemD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransItemD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransItemD.Location = New System.Drawing.Point(0, 177)
        Me.Grd_LinkedTransItemD.MultiSelect = False
        Me.Grd_LinkedTransItemD.Name = "Grd_LinkedTransItemD"
        Me.Grd_LinkedTransItemD.ReadOnly = True
        Me.Grd_LinkedTransItemD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransItemD.Size = New System.Drawing.Size(435, 906)
        Me.Grd_LinkedTransItemD.TabIndex = 198
        '
        'Cmd_LinkedTransShowHide
        '
        Me.Cmd_LinkedTransShowHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_LinkedTransShowHide.AutoSize = True
        Me.Cmd_LinkedTransShowHide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_LinkedTransShowHide.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_LinkedTransShowHide.Location = New System.Drawing.Point(425, 0)
        Me.Cmd_LinkedTransShowHide.Name = "Cmd_LinkedTransShowHide"
        Me.Cmd_LinkedTransShowHide.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_LinkedTransShowHide.TabIndex = 194
        Me.Cmd_LinkedTransShowHide.Text = "X"
        Me.Cmd_LinkedTransShowHide.UseVisualStyleBackColor = True
        '
        'Lbl_LinkedTrans
        '
        Me.Lbl_LinkedTrans.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_LinkedTrans.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LinkedTrans.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_LinkedTrans.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_LinkedTrans.Name = "Lbl_LinkedTrans"
        Me.Lbl_LinkedTrans.Size = New System.Drawing.Size(446, 20)
        Me.Lbl_LinkedTrans.TabIndex = 193
        Me.Lbl_LinkedTrans.Text = "Linked Transactions"
        Me.Lbl_LinkedTrans.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_PartyAging
        '
        Me.Panel_PartyAging.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_PartyAging.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_PartyAging.Controls.Add(Me.Tab_PartyAging)
        Me.Panel_PartyAging.Controls.Add(Me.Cmd_PartyAgingShowHide)
        Me.Panel_PartyAging.Controls.Add(Me.Lbl_PartyAging)
        Me.Panel_PartyAging.Location = New System.Drawing.Point(276, 143)
        Me.Panel_PartyAging.Name = "Panel_PartyAging"
        Me.Panel_PartyAging.Size = New System.Drawing.Size(826, 263)
        Me.Panel_PartyAging.TabIndex = 13082
        '
        'Tab_PartyAging
        '
        Me.Tab_PartyAging.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_PartyAging.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_PartyAging.Controls.Add(Me.Tab_PartyAgingSummary)
        Me.Tab_PartyAging.Controls.Add(Me.Tab_PartyAgingDetail)
        Me.Tab_PartyAging.Location = New System.Drawing.Point(2, 22)
        Me.Tab_PartyAging.Name = "Tab_PartyAging"
        Me.Tab_PartyAging.SelectedIndex = 0
        Me.Tab_PartyAging.Size = New System.Drawing.Size(819, 236)
        Me.Tab_PartyAging.TabIndex = 197
        '
        'Tab_PartyAgingSummary
        '
        Me.Tab_PartyAgingSummary.Controls.Add(Me.Grd_PartyAgingSummary)
        Me.Tab_PartyAgingSummary.Location = New System.Drawing.Point(4, 29)
        Me.Tab_PartyAgingSummary.Name = "Tab_PartyAgingSummary"
        Me.Tab_PartyAgingSummary.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_PartyAgingSummary.Size = New System.Drawing.Size(811, 203)
        Me.Tab_PartyAgingSummary.TabIndex = 0
        Me.Tab_PartyAgingSummary.Text = "Summary"
        Me.Tab_PartyAgingSummary.UseVisualStyleBackColor = True
        '
        'Grd_PartyAgingSummary
        '
        Me.Grd_PartyAgingSummary.AllowUserToAddRows = False
        Me.Grd_PartyAgingSummary.AllowUserToDeleteRows = False
        Me.Grd_PartyAgingSummary.AllowUserToResizeColumns = False
        Me.Grd_PartyAgingSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyAgingSummary.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyAgingSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyAgingSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyAgingSummary.Location = New System.Drawing.Point(4, 4)
        Me.Grd_PartyAgingSummary.MultiSelect = False
        Me.Grd_PartyAgingSummary.Name = "Grd_PartyAgingSummary"
        Me.Grd_PartyAgingSummary.ReadOnly = True
        Me.Grd_PartyAgingSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyAgingSummary.Size = New System.Drawing.Size(803, 190)
        Me.Grd_PartyAgingSummary.TabIndex = 195
        '
        'Tab_PartyAgingDetail
        '
        Me.Tab_PartyAgingDetail.Controls.Add(Me.Grd_PartyAgingDetail)
        Me.Tab_PartyAgingDetail.Location = New System.Drawing.Point(4, 29)
        Me.Tab_PartyAgingDetail.Name = "Tab_PartyAgingDetail"
        Me.Tab_PartyAgingDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_PartyAgingDetail.Size = New System.Drawing.Size(811, 203)
        Me.Tab_PartyAgingDetail.TabIndex = 1
        Me.Tab_PartyAgingDetail.Text = "Detail"
        Me.Tab_PartyAgingDetail.UseVisualStyleBackColor = True
        '
        'Grd_PartyAgingDetail
        '
        Me.Grd_PartyAgingDetail.AllowUserToAddRows = False
        Me.Grd_PartyAgingDetail.AllowUserToDeleteRows = False
        Me.Grd_PartyAgingDetail.AllowUserToResizeColumns = False
        Me.Grd_PartyAgingDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyAgingDetail.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyAgingDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyAgingDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyAgingDetail.Location = New System.Drawing.Point(4, 4)
        Me.Grd_PartyAgingDetail.MultiSelect = False
        Me.Grd_PartyAgingDetail.Name = "Grd_PartyAgingDetail"
        Me.Grd_PartyAgingDetail.ReadOnly = True
        Me.Grd_PartyAgingDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyAgingDetail.Size = New System.Drawing.Size(803, 962)
        Me.Grd_PartyAgingDetail.TabIndex = 197
        '
        'Cmd_PartyAgingShowHide
        '
        Me.Cmd_PartyAgingShowHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PartyAgingShowHide.AutoSize = True
        Me.Cmd_PartyAgingShowHide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_PartyAgingShowHide.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PartyAgingShowHide.Location = New System.Drawing.Point(803, 0)
        Me.Cmd_PartyAgingShowHide.Name = "Cmd_PartyAgingShowHide"
        Me.Cmd_PartyAgingShowHide.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_PartyAgingShowHide.TabIndex = 194
        Me.Cmd_PartyAgingShowHide.Text = "X"
        Me.Cmd_PartyAgingShowHide.UseVisualStyleBackColor = True
        '
        'Lbl_PartyAging
        '
        Me.Lbl_PartyAging.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyAging.BackColor = System.Drawing.Color.Gold
        Me.Lbl_PartyAging.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyAging.ForeColor = System.Drawing.Color.Black
        Me.Lbl_PartyAging.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_PartyAging.Name = "Lbl_PartyAging"
        Me.Lbl_PartyAging.Size = New System.Drawing.Size(826, 20)
        Me.Lbl_PartyAging.TabIndex = 193
        Me.Lbl_PartyAging.Text = "Party Aging"
        Me.Lbl_PartyAging.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_AssetTags
        '
        Me.Panel_AssetTags.Controls.Add(Me.Tb_AssetTags)
        Me.Panel_AssetTags.Controls.Add(Me.Grd_AssetTags)
        Me.Panel_AssetTags.Controls.Add(Me.Lbl_AssetTag)
        Me.Panel_AssetTags.Location = New System.Drawing.Point(178, 292)
        Me.Panel_AssetTags.Name = "Panel_AssetTags"
        Me.Panel_AssetTags.Size = New System.Drawing.Size(302, 329)
        Me.Panel_AssetTags.TabIndex = 13078
        '
        'Tb_AssetTags
        '
        Me.Tb_AssetTags.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AssetTags.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_AssetTags.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AssetTags.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AssetTagAdd, Me.Tb_AssetTagDelete, Me.Tb_AssetTagEdit})
        Me.Tb_AssetTags.Location = New System.Drawing.Point(187, 4)
        Me.Tb_AssetTags.Name = "Tb_AssetTags"
        Me.Tb_AssetTags.Size = New System.Drawing.Size(114, 25)
        Me.Tb_AssetTags.TabIndex = 5007
        Me.Tb_AssetTags.Text = "ToolStrip3"
        '
        'Tb_AssetTagAdd
        '
        Me.Tb_AssetTagAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AssetTagAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AssetTagAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_AssetTagAdd.Image = CType(resources.GetObject("Tb_AssetTagAdd.Image"), System.Drawing.Image)
        Me.Tb_AssetTagAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AssetTagAdd.Name = "Tb_AssetTagAdd"
        Me.Tb_AssetTagAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AssetTagAdd.Text = "Add"
        '
        'Tb_AssetTagDelete
        '
        Me.Tb_AssetTagDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AssetTagDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AssetTagDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_AssetTagDelete.Image = CType(resources.GetObject("Tb_AssetTagDelete.Image"), System.Drawing.Image)
        Me.Tb_AssetTagDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AssetTagDelete.Name = "Tb_AssetTagDelete"
        Me.Tb_AssetTagDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_AssetTagDelete.Text = "Delete"
        '
        'Tb_AssetTagEdit
        '
        Me.Tb_AssetTagEdit.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AssetTagEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AssetTagEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_AssetTagEdit.Image = CType(resources.GetObject("Tb_AssetTagEdit.Image"), System.Drawing.Image)
        Me.Tb_AssetTagEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AssetTagEdit.Name = "Tb_AssetTagEdit"
        Me.Tb_AssetTagEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AssetTagEdit.Text = "Edit"
        '
        'Grd_AssetTags
        '
        Me.Grd_AssetTags.AllowUserToAddRows = False
        Me.Grd_AssetTags.AllowUserToDeleteRows = False
        Me.Grd_AssetTags.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_AssetTags.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_AssetTags.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_AssetTags.Location = New System.Drawing.Point(3, 32)
        Me.Grd_AssetTags.MultiSelect = False
        Me.Grd_AssetTags.Name = "Grd_AssetTags"
        Me.Grd_AssetTags.ReadOnly = True
        Me.Grd_AssetTags.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_AssetTags.Size = New System.Drawing.Size(296, 294)
        Me.Grd_AssetTags.TabIndex = 5006
        '
        'Lbl_AssetTag
        '
        Me.Lbl_AssetTag.BackColor = System.Drawing.Color.Gold
        Me.Lbl_AssetTag.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_AssetTag.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_AssetTag.Location = New System.Drawing.Point(4, 5)
        Me.Lbl_AssetTag.Name = "Lbl_AssetTag"
        Me.Lbl_AssetTag.Size = New System.Drawing.Size(295, 24)
        Me.Lbl_AssetTag.TabIndex = 5008
        Me.Lbl_AssetTag.Text = "Asset Tags"
        Me.Lbl_AssetTag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(491, 239)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(302, 158)
        Me.Panel_Pics.TabIndex = 13076
        '
        'Tb_Pics
        '
        Me.Tb_Pics.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Pics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Pics.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Pics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_PicsAdd, Me.Tb_PicsDelete, Me.Tb_PicsDownload})
        Me.Tb_Pics.Location = New System.Drawing.Point(150, 4)
        Me.Tb_Pics.Name = "Tb_Pics"
        Me.Tb_Pics.Size = New System.Drawing.Size(149, 25)
        Me.Tb_Pics.TabIndex = 5007
        Me.Tb_Pics.Text = "ToolStrip3"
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
        'Grd_Pics
        '
        Me.Grd_Pics.AllowUserToAddRows = False
        Me.Grd_Pics.AllowUserToDeleteRows = False
        Me.Grd_Pics.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Pics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Pics.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Pics.Location = New System.Drawing.Point(3, 32)
        Me.Grd_Pics.MultiSelect = False
        Me.Grd_Pics.Name = "Grd_Pics"
        Me.Grd_Pics.ReadOnly = True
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
        'Cmd_ResizeTotals
        '
        Me.Cmd_ResizeTotals.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeTotals.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeTotals.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeTotals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeTotals.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeTotals.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeTotals.Location = New System.Drawing.Point(524, 18)
        Me.Cmd_ResizeTotals.Name = "Cmd_ResizeTotals"
        Me.Cmd_ResizeTotals.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeTotals.TabIndex = 13072
        Me.Cmd_ResizeTotals.UseVisualStyleBackColor = False
        '
        'Cmd_MoveTotals
        '
        Me.Cmd_MoveTotals.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveTotals.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveTotals.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveTotals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveTotals.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveTotals.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveTotals.Location = New System.Drawing.Point(506, 18)
        Me.Cmd_MoveTotals.Name = "Cmd_MoveTotals"
        Me.Cmd_MoveTotals.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveTotals.TabIndex = 13071
        Me.Cmd_MoveTotals.UseVisualStyleBackColor = False
        '
        'Cmd_ResizeSettlement
        '
        Me.Cmd_ResizeSettlement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeSettlement.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeSettlement.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeSettlement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeSettlement.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeSettlement.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeSettlement.Location = New System.Drawing.Point(479, 18)
        Me.Cmd_ResizeSettlement.Name = "Cmd_ResizeSettlement"
        Me.Cmd_ResizeSettlement.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeSettlement.TabIndex = 13069
        Me.Cmd_ResizeSettlement.UseVisualStyleBackColor = False
        '
        'Cmd_MoveSettlement
        '
        Me.Cmd_MoveSettlement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveSettlement.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveSettlement.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveSettlement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveSettlement.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveSettlement.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveSettlement.Location = New System.Drawing.Point(461, 18)
        Me.Cmd_MoveSettlement.Name = "Cmd_MoveSettlement"
        Me.Cmd_MoveSettlement.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveSettlement.TabIndex = 13068
        Me.Cmd_MoveSettlement.UseVisualStyleBackColor = False
        '
        'ULabelX1
        '
        Me.ULabelX1.BorderColor = System.Drawing.Color.White
        Me.ULabelX1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.BottomBorder
        Me.ULabelX1.BorderWidth = 1.0!
        Me.ULabelX1.Image = Nothing
        Me.ULabelX1.Location = New System.Drawing.Point(397, 19)
        Me.ULabelX1.Name = "ULabelX1"
        Me.ULabelX1.Size = New System.Drawing.Size(72, 23)
        Me.ULabelX1.Text = "uLabelX1"
        Me.ULabelX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ResizeFlpMaster
        '
        Me.Cmd_ResizeFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeFlpMaster.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeFlpMaster.Location = New System.Drawing.Point(383, 17)
        Me.Cmd_ResizeFlpMaster.Name = "Cmd_ResizeFlpMaster"
        Me.Cmd_ResizeFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeFlpMaster.TabIndex = 13065
        Me.Cmd_ResizeFlpMaster.UseVisualStyleBackColor = False
        '
        'Cmd_MovePanelDetail
        '
        Me.Cmd_MovePanelDetail.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MovePanelDetail.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MovePanelDetail.FlatAppearance.BorderSize = 0
        Me.Cmd_MovePanelDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MovePanelDetail.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MovePanelDetail.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MovePanelDetail.Location = New System.Drawing.Point(411, 17)
        Me.Cmd_MovePanelDetail.Name = "Cmd_MovePanelDetail"
        Me.Cmd_MovePanelDetail.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MovePanelDetail.TabIndex = 13063
        Me.Cmd_MovePanelDetail.UseVisualStyleBackColor = False
        '
        'Cmd_MoveFlpMaster
        '
        Me.Cmd_MoveFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveFlpMaster.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveFlpMaster.Location = New System.Drawing.Point(365, 17)
        Me.Cmd_MoveFlpMaster.Name = "Cmd_MoveFlpMaster"
        Me.Cmd_MoveFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveFlpMaster.TabIndex = 13062
        Me.Cmd_MoveFlpMaster.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ImportFromExcel, Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_HoldTrans, Me.Tb_Copy, Me.Tb_Paste, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.Tb_Whatsapp, Me.Tb_WhatsappText, Me.Tb_Print, Me.tb_Close, Me.Tb_Save, Me.Tb_Revert, Me.Tb_ImportTransportChqAdjfromExcel, Me.Tb_AutoAddSave, Me.Tb_AutoAddSave_MasterDetail})
        Me.Tb_Main.Location = New System.Drawing.Point(3, 3)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(1820, 39)
        Me.Tb_Main.TabIndex = 0
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'Tb_ImportFromExcel
        '
        Me.Tb_ImportFromExcel.BackColor = System.Drawing.Color.DodgerBlue
        Me.Tb_ImportFromExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ImportFromExcel.ForeColor = System.Drawing.Color.White
        Me.Tb_ImportFromExcel.Image = CType(resources.GetObject("Tb_ImportFromExcel.Image"), System.Drawing.Image)
        Me.Tb_ImportFromExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ImportFromExcel.Name = "Tb_ImportFromExcel"
        Me.Tb_ImportFromExcel.Size = New System.Drawing.Size(132, 32)
        Me.Tb_ImportFromExcel.Text = "Import from Excel"
        Me.Tb_ImportFromExcel.Visible = False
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
        'Tb_HoldTrans
        '
        Me.Tb_HoldTrans.BackColor = System.Drawing.Color.Crimson
        Me.Tb_HoldTrans.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_HoldTrans.ForeColor = System.Drawing.Color.White
        Me.Tb_HoldTrans.Image = CType(resources.GetObject("Tb_HoldTrans.Image"), System.Drawing.Image)
        Me.Tb_HoldTrans.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_HoldTrans.Name = "Tb_HoldTrans"
    End Sub

End Class
