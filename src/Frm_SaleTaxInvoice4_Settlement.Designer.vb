<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleTaxInvoice4_Settlement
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Lbl_Currency = New System.Windows.Forms.Label()
        Me.Lbl_AgainstVoucher1 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_AgainstVoucher = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_AgainstVoucher0 = New System.Windows.Forms.Label()
        Me.cmb_AgainstVoucher = New System.Windows.Forms.ComboBox()
        Me.Txt_SaleTaxMsettlementId = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Lbl_Id = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Txt_Amount)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Cmb_Currency)
        Me.Panel1.Controls.Add(Me.Lbl_Currency)
        Me.Panel1.Controls.Add(Me.Lbl_AgainstVoucher1)
        Me.Panel1.Controls.Add(Me.SlcMultiCombo_AgainstVoucher)
        Me.Panel1.Controls.Add(Me.Lbl_AgainstVoucher0)
        Me.Panel1.Controls.Add(Me.cmb_AgainstVoucher)
        Me.Panel1.Controls.Add(Me.Txt_SaleTaxMsettlementId)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Txt_Seq)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Cmd_Cancel)
        Me.Panel1.Controls.Add(Me.Cmd_Ok)
        Me.Panel1.Controls.Add(Me.Lbl_Id)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(422, 176)
        Me.Panel1.TabIndex = 60
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Amount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Amount.Location = New System.Drawing.Point(125, 88)
        Me.Txt_Amount.MaxLength = 45
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.Size = New System.Drawing.Size(169, 23)
        Me.Txt_Amount.TabIndex = 3
        Me.Txt_Amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(22, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 15)
        Me.Label8.TabIndex = 5021
        Me.Label8.Text = "Amount"
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Currency.FormattingEnabled = True
        Me.Cmb_Currency.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Cmb_Currency.Location = New System.Drawing.Point(125, 61)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(74, 23)
        Me.Cmb_Currency.TabIndex = 2
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Currency.Location = New System.Drawing.Point(22, 69)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Size = New System.Drawing.Size(55, 15)
        Me.Lbl_Currency.TabIndex = 5019
        Me.Lbl_Currency.Text = "Currency"
        '
        'Lbl_AgainstVoucher1
        '
        Me.Lbl_AgainstVoucher1.AutoSize = True
        Me.Lbl_AgainstVoucher1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher1.Location = New System.Drawing.Point(22, 42)
        Me.Lbl_AgainstVoucher1.Name = "Lbl_AgainstVoucher1"
        Me.Lbl_AgainstVoucher1.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_AgainstVoucher1.TabIndex = 5017
        Me.Lbl_AgainstVoucher1.Text = "Against #"
        '
        'SlcMultiCombo_AgainstVoucher
        '
        Me.SlcMultiCombo_AgainstVoucher.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_AgainstVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_AgainstVoucher.Location = New System.Drawing.Point(125, 37)
        Me.SlcMultiCombo_AgainstVoucher.MyId = ""
        Me.SlcMultiCombo_AgainstVoucher.MyText = ""
        Me.SlcMultiCombo_AgainstVoucher.Name = "SlcMultiCombo_AgainstVoucher"
        Me.SlcMultiCombo_AgainstVoucher.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_AgainstVoucher.TabIndex = 1
        '
        'Lbl_AgainstVoucher0
        '
        Me.Lbl_AgainstVoucher0.AutoSize = True
        Me.Lbl_AgainstVoucher0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher0.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher0.Location = New System.Drawing.Point(22, 15)
        Me.Lbl_AgainstVoucher0.Name = "Lbl_AgainstVoucher0"
        Me.Lbl_AgainstVoucher0.Size = New System.Drawing.Size(94, 15)
        Me.Lbl_AgainstVoucher0.TabIndex = 5014
        Me.Lbl_AgainstVoucher0.Text = "Against Voucher"
        '
        'cmb_AgainstVoucher
        '
        Me.cmb_AgainstVoucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AgainstVoucher.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AgainstVoucher.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmb_AgainstVoucher.FormattingEnabled = True
        Me.cmb_AgainstVoucher.Location = New System.Drawing.Point(123, 12)
        Me.cmb_AgainstVoucher.Name = "cmb_AgainstVoucher"
        Me.cmb_AgainstVoucher.Size = New System.Drawing.Size(279, 23)
        Me.cmb_AgainstVoucher.TabIndex = 0
        '
        'Txt_SaleTaxMsettlementId
        '
        Me.Txt_SaleTaxMsettlementId.Location = New System.Drawing.Point(800, 6)
        Me.Txt_SaleTaxMsettlementId.Name = "Txt_SaleTaxMsettlementId"
        Me.Txt_SaleTaxMsettlementId.Size = New System.Drawing.Size(61, 20)
        Me.Txt_SaleTaxMsettlementId.TabIndex = 73
        Me.Txt_SaleTaxMsettlementId.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(769, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Id2"
        Me.Label6.Visible = False
        '
        'Txt_Seq
        '
        Me.Txt_Seq.Location = New System.Drawing.Point(800, 27)
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Size = New System.Drawing.Size(61, 20)
        Me.Txt_Seq.TabIndex = 64
        Me.Txt_Seq.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(765, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Seq"
        Me.Label5.Visible = False
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(300, 129)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(100, 31)
        Me.Cmd_Cancel.TabIndex = 5
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(194, 129)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(100, 31)
        Me.Cmd_Ok.TabIndex = 4
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Lbl_Id
        '
        Me.Lbl_Id.AutoSize = True
        Me.Lbl_Id.Location = New System.Drawing.Point(916, 9)
        Me.Lbl_Id.Name = "Lbl_Id"
        Me.Lbl_Id.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_Id.TabIndex = 67
        Me.Lbl_Id.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(871, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 19)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Item #"
        Me.Label1.Visible = False
        '
        'Frm_SaleTaxInvoice3_Settlement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 176)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoice3_Settlement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_SaleTaxInvoice3_Settlement"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Txt_SaleTaxMsettlementId As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Lbl_Id As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_AgainstVoucher0 As System.Windows.Forms.Label
    Friend WithEvents cmb_AgainstVoucher As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_AgainstVoucher1 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_AgainstVoucher As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
