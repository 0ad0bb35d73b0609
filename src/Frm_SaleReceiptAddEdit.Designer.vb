<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleReceiptAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Its Save disposes it inside its own ShowDialog, which waits for ever under Mono: a modal
        ' dialog is closed instead, and the caller's Dispose after ShowDialog frees it.
        If disposing AndAlso Modal Then Close() : Return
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_SaveNew = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_BillPartyName = New System.Windows.Forms.Label()
        Me.Lbl_BillBalance = New System.Windows.Forms.Label()
        Me.Cmd_ShowBillHistory = New System.Windows.Forms.Button()
        Me.Lbl_BillHistory = New System.Windows.Forms.Label()
        Me.Grd_BillHistory = New System.Windows.Forms.DataGridView()
        Me.Lbl_AgainstSaleTaxMId = New System.Windows.Forms.Label()
        Me.Cmb_VoucherType = New System.Windows.Forms.ComboBox()
        Me.Txt_AmountAdj = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Txt_SaleReceiptDId = New System.Windows.Forms.TextBox()
        Me.Lbl_Id = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.Grd_BillHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmd_SaveNew
        '
        Me.Cmd_SaveNew.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_SaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SaveNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SaveNew.ForeColor = System.Drawing.Color.White
        Me.Cmd_SaveNew.Location = New System.Drawing.Point(251, 108)
        Me.Cmd_SaveNew.Name = "Cmd_SaveNew"
        Me.Cmd_SaveNew.Size = New System.Drawing.Size(87, 30)
        Me.Cmd_SaveNew.TabIndex = 4
        Me.Cmd_SaveNew.Text = "Save/&New"
        Me.Cmd_SaveNew.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Id2"
        Me.Label6.Visible = False
        '
        'Cmd_Save
        '
        Me.Cmd_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Save.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Save.ForeColor = System.Drawing.Color.White
        Me.Cmd_Save.Location = New System.Drawing.Point(158, 108)
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(87, 30)
        Me.Cmd_Save.TabIndex = 3
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Save.UseVisualStyleBackColor = False
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DisplayId.Location = New System.Drawing.Point(256, 18)
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(82, 25)
        Me.Txt_DisplayId.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(12, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 17)
        Me.Label13.TabIndex = 114
        Me.Label13.Text = "Against Bill #"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Lbl_BillPartyName)
        Me.Panel1.Controls.Add(Me.Lbl_BillBalance)
        Me.Panel1.Controls.Add(Me.Cmd_ShowBillHistory)
        Me.Panel1.Controls.Add(Me.Lbl_BillHistory)
        Me.Panel1.Controls.Add(Me.Grd_BillHistory)
        Me.Panel1.Controls.Add(Me.Lbl_AgainstSaleTaxMId)
        Me.Panel1.Controls.Add(Me.Cmb_VoucherType)
        Me.Panel1.Controls.Add(Me.Txt_AmountAdj)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Cmd_SaveNew)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Cmd_Save)
        Me.Panel1.Controls.Add(Me.Txt_Seq)
        Me.Panel1.Controls.Add(Me.Txt_SaleReceiptDId)
        Me.Panel1.Controls.Add(Me.Txt_DisplayId)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Lbl_Id)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(633, 310)
        Me.Panel1.TabIndex = 121
        '
        'Lbl_BillPartyName
        '
        Me.Lbl_BillPartyName.AutoSize = True
        Me.Lbl_BillPartyName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BillPartyName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BillPartyName.Location = New System.Drawing.Point(376, 27)
        Me.Lbl_BillPartyName.Name = "Lbl_BillPartyName"
        Me.Lbl_BillPartyName.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_BillPartyName.TabIndex = 204
        Me.Lbl_BillPartyName.Text = "BillPartyName"
        '
        'Lbl_BillBalance
        '
        Me.Lbl_BillBalance.AutoSize = True
        Me.Lbl_BillBalance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BillBalance.ForeColor = System.Drawing.Color.Black
        Me.Lbl_BillBalance.Location = New System.Drawing.Point(523, 4)
        Me.Lbl_BillBalance.Name = "Lbl_BillBalance"
        Me.Lbl_BillBalance.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_BillBalance.TabIndex = 203
        Me.Lbl_BillBalance.Text = "0.00"
        '
        'Cmd_ShowBillHistory
        '
        Me.Cmd_ShowBillHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowBillHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowBillHistory.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowBillHistory.Location = New System.Drawing.Point(593, 18)
        Me.Cmd_ShowBillHistory.Name = "Cmd_ShowBillHistory"
        Me.Cmd_ShowBillHistory.Size = New System.Drawing.Size(24, 25)
        Me.Cmd_ShowBillHistory.TabIndex = 5
        Me.Cmd_ShowBillHistory.Text = "?"
        Me.Cmd_ShowBillHistory.UseVisualStyleBackColor = False
        '
        'Lbl_BillHistory
        '
        Me.Lbl_BillHistory.AutoSize = True
        Me.Lbl_BillHistory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BillHistory.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BillHistory.Location = New System.Drawing.Point(364, 4)
        Me.Lbl_BillHistory.Name = "Lbl_BillHistory"
        Me.Lbl_BillHistory.Size = New System.Drawing.Size(98, 13)
        Me.Lbl_BillHistory.TabIndex = 201
        Me.Lbl_BillHistory.Text = "History && Balance"
        '
        'Grd_BillHistory
        '
        Me.Grd_BillHistory.AllowUserToAddRows = False
        Me.Grd_BillHistory.AllowUserToDeleteRows = False
        Me.Grd_BillHistory.AllowUserToResizeColumns = False
        Me.Grd_BillHistory.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Grd_BillHistory.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_BillHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_BillHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_BillHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_BillHistory.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_BillHistory.GridColor = System.Drawing.Color.White
        Me.Grd_BillHistory.Location = New System.Drawing.Point(372, 46)
        Me.Grd_BillHistory.MultiSelect = False
        Me.Grd_BillHistory.Name = "Grd_BillHistory"
        Me.Grd_BillHistory.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_BillHistory.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_BillHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_BillHistory.Size = New System.Drawing.Size(251, 263)
        Me.Grd_BillHistory.TabIndex = 21
        '
        'Lbl_AgainstSaleTaxMId
        '
        Me.Lbl_AgainstSaleTaxMId.BackColor = System.Drawing.Color.White
        Me.Lbl_AgainstSaleTaxMId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_AgainstSaleTaxMId.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstSaleTaxMId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstSaleTaxMId.Location = New System.Drawing.Point(305, 46)
        Me.Lbl_AgainstSaleTaxMId.Name = "Lbl_AgainstSaleTaxMId"
        Me.Lbl_AgainstSaleTaxMId.Size = New System.Drawing.Size(33, 20)
        Me.Lbl_AgainstSaleTaxMId.TabIndex = 162
        Me.Lbl_AgainstSaleTaxMId.Text = "0"
        Me.Lbl_AgainstSaleTaxMId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl_AgainstSaleTaxMId.Visible = False
        '
        'Cmb_VoucherType
        '
        Me.Cmb_VoucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_VoucherType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_VoucherType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_VoucherType.FormattingEnabled = True
        Me.Cmb_VoucherType.Location = New System.Drawing.Point(101, 19)
        Me.Cmb_VoucherType.Name = "Cmb_VoucherType"
        Me.Cmb_VoucherType.Size = New System.Drawing.Size(149, 25)
        Me.Cmb_VoucherType.TabIndex = 0
        '
        'Txt_AmountAdj
        '
        Me.Txt_AmountAdj.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAdj.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_AmountAdj.Location = New System.Drawing.Point(101, 53)
        Me.Txt_AmountAdj.Name = "Txt_AmountAdj"
        Me.Txt_AmountAdj.Size = New System.Drawing.Size(149, 25)
        Me.Txt_AmountAdj.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(12, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 17)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "Amount Adj."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(78, 283)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 123
        Me.Label5.Text = "Seq"
        Me.Label5.Visible = False
        '
        'Txt_Seq
        '
        Me.Txt_Seq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Seq.Location = New System.Drawing.Point(109, 279)
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Size = New System.Drawing.Size(26, 22)
        Me.Txt_Seq.TabIndex = 122
        Me.Txt_Seq.Visible = False
        '
        'Txt_SaleReceiptDId
        '
        Me.Txt_SaleReceiptDId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SaleReceiptDId.Location = New System.Drawing.Point(41, 279)
        Me.Txt_SaleReceiptDId.Name = "Txt_SaleReceiptDId"
        Me.Txt_SaleReceiptDId.Size = New System.Drawing.Size(27, 22)
        Me.Txt_SaleReceiptDId.TabIndex = 125
        Me.Txt_SaleReceiptDId.Visible = False
        '
        'Lbl_Id
        '
        Me.Lbl_Id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Id.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Id.Location = New System.Drawing.Point(156, 281)
        Me.Lbl_Id.Name = "Lbl_Id"
        Me.Lbl_Id.Size = New System.Drawing.Size(47, 16)
        Me.Lbl_Id.TabIndex = 67
        Me.Lbl_Id.Visible = False
        '
        'Frm_SaleReceiptAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(633, 310)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleReceiptAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_SaleReceiptAddEdit"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grd_BillHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cmd_SaveNew As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Id As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Txt_SaleReceiptDId As System.Windows.Forms.TextBox
    Friend WithEvents Txt_AmountAdj As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cmb_VoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_AgainstSaleTaxMId As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowBillHistory As System.Windows.Forms.Button
    Friend WithEvents Lbl_BillHistory As System.Windows.Forms.Label
    Friend WithEvents Grd_BillHistory As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_BillBalance As System.Windows.Forms.Label
    Friend WithEvents Lbl_BillPartyName As System.Windows.Forms.Label
End Class
