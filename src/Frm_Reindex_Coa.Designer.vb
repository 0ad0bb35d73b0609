<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Reindex_Coa
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.Cmd_UpdateAverageCosting = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lbl_Queued = New System.Windows.Forms.Label()
        Me.Lbl_Started = New System.Windows.Forms.Label()
        Me.Lbl_Finished = New System.Windows.Forms.Label()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cmb_User = New System.Windows.Forms.ComboBox()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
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
        'Cmd_UpdateAverageCosting
        '
        Me.Cmd_UpdateAverageCosting.AutoSize = True
        Me.Cmd_UpdateAverageCosting.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Cmd_UpdateAverageCosting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_UpdateAverageCosting.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateAverageCosting.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateAverageCosting.Location = New System.Drawing.Point(3, 92)
        Me.Cmd_UpdateAverageCosting.Name = "Cmd_UpdateAverageCosting"
        Me.Cmd_UpdateAverageCosting.Size = New System.Drawing.Size(140, 32)
        Me.Cmd_UpdateAverageCosting.TabIndex = 199
        Me.Cmd_UpdateAverageCosting.Text = "Start reindex"
        Me.Cmd_UpdateAverageCosting.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Lime
        Me.Label3.Location = New System.Drawing.Point(524, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 20)
        Me.Label3.TabIndex = 13079
        Me.Label3.Text = "Finished:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(377, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 20)
        Me.Label2.TabIndex = 13078
        Me.Label2.Text = "Started:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(245, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.TabIndex = 13077
        Me.Label4.Text = "Queued:"
        '
        'Lbl_Queued
        '
        Me.Lbl_Queued.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Queued.AutoSize = True
        Me.Lbl_Queued.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Queued.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Queued.Location = New System.Drawing.Point(328, 101)
        Me.Lbl_Queued.Name = "Lbl_Queued"
        Me.Lbl_Queued.Size = New System.Drawing.Size(17, 20)
        Me.Lbl_Queued.TabIndex = 13076
        Me.Lbl_Queued.Text = "0"
        '
        'Lbl_Started
        '
        Me.Lbl_Started.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Started.AutoSize = True
        Me.Lbl_Started.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Started.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Started.Location = New System.Drawing.Point(460, 102)
        Me.Lbl_Started.Name = "Lbl_Started"
        Me.Lbl_Started.Size = New System.Drawing.Size(17, 20)
        Me.Lbl_Started.TabIndex = 13075
        Me.Lbl_Started.Text = "0"
        '
        'Lbl_Finished
        '
        Me.Lbl_Finished.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Finished.AutoSize = True
        Me.Lbl_Finished.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Finished.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Finished.Location = New System.Drawing.Point(607, 103)
        Me.Lbl_Finished.Name = "Lbl_Finished"
        Me.Lbl_Finished.Size = New System.Drawing.Size(17, 20)
        Me.Lbl_Finished.TabIndex = 13074
        Me.Lbl_Finished.Text = "0"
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
        Me.Grd_Results.Location = New System.Drawing.Point(3, 143)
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
        Me.Grd_Results.Size = New System.Drawing.Size(716, 233)
        Me.Grd_Results.TabIndex = 13080
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(3, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 17)
        Me.Label5.TabIndex = 13092
        Me.Label5.Text = "User"
        '
        'Cmb_User
        '
        Me.Cmb_User.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_User.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_User.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_User.FormattingEnabled = True
        Me.Cmb_User.Location = New System.Drawing.Point(3, 24)
        Me.Cmb_User.Name = "Cmb_User"
        Me.Cmb_User.Size = New System.Drawing.Size(139, 25)
        Me.Cmb_User.TabIndex = 13091
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(149, 24)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(139, 25)
        Me.Cmb_FiscalYear.TabIndex = 13087
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(149, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 17)
        Me.Label8.TabIndex = 13089
        Me.Label8.Text = "Fiscal Year"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(296, 24)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(281, 25)
        Me.Cmb_Company.TabIndex = 13088
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(296, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 17)
        Me.Label9.TabIndex = 13090
        Me.Label9.Text = "Company"
        '
        'Frm_Reindex_Coa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 378)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Cmb_User)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Grd_Results)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lbl_Queued)
        Me.Controls.Add(Me.Lbl_Started)
        Me.Controls.Add(Me.Lbl_Finished)
        Me.Controls.Add(Me.Cmd_UpdateAverageCosting)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_Reindex_Coa"
        Me.Text = "Frm_Reindex"
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker5 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker6 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker7 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker8 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker9 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker10 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker11 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker12 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker13 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker14 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker15 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker16 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker17 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker18 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker19 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker20 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker21 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker22 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker23 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker24 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker25 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker26 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker27 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker28 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker29 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker30 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker31 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker32 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker33 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker34 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker35 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker36 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker37 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker38 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker39 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker40 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker41 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker42 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker43 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker44 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker45 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker46 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker47 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker48 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker49 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker50 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Tmr_UpdateStatus As System.Windows.Forms.Timer
    Friend WithEvents Cmd_UpdateAverageCosting As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Queued As System.Windows.Forms.Label
    Friend WithEvents Lbl_Started As System.Windows.Forms.Label
    Friend WithEvents Lbl_Finished As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmb_User As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
