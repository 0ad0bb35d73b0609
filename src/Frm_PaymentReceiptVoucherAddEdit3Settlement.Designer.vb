<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PaymentReceiptVoucherAddEdit3Settlement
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_AgainstVoucherType = New System.Windows.Forms.Label()
        Me.cmb_AgainstVoucher = New System.Windows.Forms.ComboBox()
        Me.Lbl_AgainstVoucher = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_AgainstVoucher = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Currency = New System.Windows.Forms.Label()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Txt_VoucherId2 = New System.Windows.Forms.TextBox()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Txt_ParentVoucherId2 = New System.Windows.Forms.TextBox()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Tlp_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tlp_1
        '
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.Tlp_1.Controls.Add(Me.Lbl_AgainstVoucherType, 0, 0)
        Me.Tlp_1.Controls.Add(Me.cmb_AgainstVoucher, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_AgainstVoucher, 0, 1)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_AgainstVoucher, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Currency, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Cmb_Currency, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_Amount, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Txt_Amount, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Cmd_Save, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Cmd_Cancel, 1, 4)
        Me.Tlp_1.Location = New System.Drawing.Point(5, 5)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 5
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(460, 154)
        Me.Tlp_1.TabIndex = 0
        '
        'Lbl_AgainstVoucherType
        '
        Me.Lbl_AgainstVoucherType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_AgainstVoucherType.Name = "Lbl_AgainstVoucherType"
        Me.Lbl_AgainstVoucherType.Text = "Against Type"
        Me.Lbl_AgainstVoucherType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_AgainstVoucher
        '
        Me.cmb_AgainstVoucher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmb_AgainstVoucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AgainstVoucher.Name = "cmb_AgainstVoucher"
        Me.cmb_AgainstVoucher.TabIndex = 1
        '
        'Lbl_AgainstVoucher
        '
        Me.Lbl_AgainstVoucher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_AgainstVoucher.Name = "Lbl_AgainstVoucher"
        Me.Lbl_AgainstVoucher.Text = "Against Transaction"
        Me.Lbl_AgainstVoucher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_AgainstVoucher
        '
        Me.SlcMultiCombo_AgainstVoucher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SlcMultiCombo_AgainstVoucher.Name = "SlcMultiCombo_AgainstVoucher"
        Me.SlcMultiCombo_AgainstVoucher.TabIndex = 2
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Text = "Currency"
        Me.Lbl_Currency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.TabIndex = 3
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Text = "Amount"
        Me.Lbl_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.TabIndex = 4
        Me.Txt_Amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_VoucherId2, Txt_Seq, Txt_ParentVoucherId2 (hidden holders)
        '
        Me.Txt_VoucherId2.Name = "Txt_VoucherId2"
        Me.Txt_VoucherId2.Visible = False
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Visible = False
        Me.Txt_ParentVoucherId2.Name = "Txt_ParentVoucherId2"
        Me.Txt_ParentVoucherId2.Visible = False
        '
        'Cmd_Save
        '
        Me.Cmd_Save.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.TabIndex = 5
        Me.Cmd_Save.Text = "&Save"
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.TabIndex = 6
        Me.Cmd_Cancel.Text = "&Cancel"
        '
        'Frm_PaymentReceiptVoucherAddEdit3Settlement
        '
        Me.AcceptButton = Me.Cmd_Save
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(472, 166)
        Me.Controls.Add(Me.Tlp_1)
        Me.Controls.Add(Me.Txt_VoucherId2)
        Me.Controls.Add(Me.Txt_Seq)
        Me.Controls.Add(Me.Txt_ParentVoucherId2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_PaymentReceiptVoucherAddEdit3Settlement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settlement"
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_AgainstVoucherType As System.Windows.Forms.Label
    Friend WithEvents cmb_AgainstVoucher As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_AgainstVoucher As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_AgainstVoucher As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_VoucherId2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ParentVoucherId2 As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
End Class
