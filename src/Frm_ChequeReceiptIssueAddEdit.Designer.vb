<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ChequeReceiptIssueAddEdit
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
        Me.Flp_Buttons = New System.Windows.Forms.FlowLayoutPanel()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Lbl_Discount = New System.Windows.Forms.Label()
        Me.Txt_Discount = New System.Windows.Forms.TextBox()
        Me.Lbl_Tax = New System.Windows.Forms.Label()
        Me.Txt_Tax = New System.Windows.Forms.TextBox()
        Me.Lbl_Cheque = New System.Windows.Forms.Label()
        Me.Dt_Cheque = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Bank = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Bank = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_ChqDetail = New System.Windows.Forms.Label()
        Me.Txt_ChqDetail = New System.Windows.Forms.TextBox()
        Me.Lbl_ClearingStatus = New System.Windows.Forms.Label()
        Me.Cmb_ClearingStatus = New System.Windows.Forms.ComboBox()
        Me.Lbl_ClearingCoa = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ClearingCoa = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Clearing = New System.Windows.Forms.Label()
        Me.Dt_Clearing = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Remarks = New System.Windows.Forms.Label()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Cmd_SaveNew = New System.Windows.Forms.Button()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Tlp_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tlp_1
        '
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.Tlp_1.Controls.Add(Me.Lbl_Amount, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_Amount, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_Discount, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_Discount, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Tax, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Txt_Tax, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_Cheque, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Dt_Cheque, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Bank, 0, 4)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Bank, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Lbl_ChqDetail, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_ChqDetail, 1, 5)
        Me.Tlp_1.Controls.Add(Me.Lbl_ClearingStatus, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Cmb_ClearingStatus, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Lbl_ClearingCoa, 0, 7)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_ClearingCoa, 1, 7)
        Me.Tlp_1.Controls.Add(Me.Lbl_Clearing, 0, 8)
        Me.Tlp_1.Controls.Add(Me.Dt_Clearing, 1, 8)
        Me.Tlp_1.Controls.Add(Me.Lbl_Remarks, 0, 9)
        Me.Tlp_1.Controls.Add(Me.Txt_Remarks, 1, 9)
        Me.Tlp_1.Location = New System.Drawing.Point(5, 5)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 10
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(470, 310)
        Me.Tlp_1.TabIndex = 0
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
        Me.Txt_Amount.TabIndex = 1
        '
        'Lbl_Discount
        '
        Me.Lbl_Discount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Discount.Name = "Lbl_Discount"
        Me.Lbl_Discount.Text = "Discount"
        Me.Lbl_Discount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Discount
        '
        Me.Txt_Discount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Discount.Name = "Txt_Discount"
        Me.Txt_Discount.TabIndex = 2
        '
        'Lbl_Tax
        '
        Me.Lbl_Tax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Tax.Name = "Lbl_Tax"
        Me.Lbl_Tax.Text = "Deduction"
        Me.Lbl_Tax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Tax
        '
        Me.Txt_Tax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Tax.Name = "Txt_Tax"
        Me.Txt_Tax.TabIndex = 3
        '
        'Lbl_Cheque
        '
        Me.Lbl_Cheque.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cheque.Name = "Lbl_Cheque"
        Me.Lbl_Cheque.Text = "Chq. Date"
        Me.Lbl_Cheque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_Cheque
        '
        Me.Dt_Cheque.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dt_Cheque.Name = "Dt_Cheque"
        Me.Dt_Cheque.TabIndex = 4
        Me.Dt_Cheque.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Cheque.CustomFormat = "MMM dd, yyyy"
        '
        'Lbl_Bank
        '
        Me.Lbl_Bank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Bank.Name = "Lbl_Bank"
        Me.Lbl_Bank.Text = "Bank"
        Me.Lbl_Bank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Bank
        '
        Me.SlcMultiCombo_Bank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SlcMultiCombo_Bank.Name = "SlcMultiCombo_Bank"
        Me.SlcMultiCombo_Bank.TabIndex = 5
        '
        'Lbl_ChqDetail
        '
        Me.Lbl_ChqDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_ChqDetail.Name = "Lbl_ChqDetail"
        Me.Lbl_ChqDetail.Text = "Chq. Detail"
        Me.Lbl_ChqDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ChqDetail
        '
        Me.Txt_ChqDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_ChqDetail.Name = "Txt_ChqDetail"
        Me.Txt_ChqDetail.TabIndex = 6
        '
        'Lbl_ClearingStatus
        '
        Me.Lbl_ClearingStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_ClearingStatus.Name = "Lbl_ClearingStatus"
        Me.Lbl_ClearingStatus.Text = "Clearing Status"
        Me.Lbl_ClearingStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_ClearingStatus
        '
        Me.Cmb_ClearingStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_ClearingStatus.Name = "Cmb_ClearingStatus"
        Me.Cmb_ClearingStatus.TabIndex = 7
        Me.Cmb_ClearingStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Lbl_ClearingCoa
        '
        Me.Lbl_ClearingCoa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_ClearingCoa.Name = "Lbl_ClearingCoa"
        Me.Lbl_ClearingCoa.Text = "Clearing A/c."
        Me.Lbl_ClearingCoa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_ClearingCoa
        '
        Me.SlcMultiCombo_ClearingCoa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SlcMultiCombo_ClearingCoa.Name = "SlcMultiCombo_ClearingCoa"
        Me.SlcMultiCombo_ClearingCoa.TabIndex = 8
        '
        'Lbl_Clearing
        '
        Me.Lbl_Clearing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Clearing.Name = "Lbl_Clearing"
        Me.Lbl_Clearing.Text = "Clearing Date"
        Me.Lbl_Clearing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_Clearing
        '
        Me.Dt_Clearing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dt_Clearing.Name = "Dt_Clearing"
        Me.Dt_Clearing.TabIndex = 9
        Me.Dt_Clearing.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Clearing.CustomFormat = "MMM dd, yyyy"
        '
        'Lbl_Remarks
        '
        Me.Lbl_Remarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Remarks.Name = "Lbl_Remarks"
        Me.Lbl_Remarks.Text = "Remarks"
        Me.Lbl_Remarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.TabIndex = 10
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Visible = False
        '
        'Flp_Buttons
        '
        Me.Flp_Buttons.Location = New System.Drawing.Point(5, 320)
        Me.Flp_Buttons.Name = "Flp_Buttons"
        Me.Flp_Buttons.Size = New System.Drawing.Size(470, 36)
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(100, 28)
        Me.Cmd_Save.Text = "&Save"
        Me.Flp_Buttons.Controls.Add(Me.Cmd_Save)
        Me.Cmd_SaveNew.Name = "Cmd_SaveNew"
        Me.Cmd_SaveNew.Size = New System.Drawing.Size(100, 28)
        Me.Cmd_SaveNew.Text = "Save && &New"
        Me.Flp_Buttons.Controls.Add(Me.Cmd_SaveNew)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(100, 28)
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Flp_Buttons.Controls.Add(Me.Cmd_Cancel)
        '
        'Frm_ChequeReceiptIssueAddEdit
        '
        Me.AcceptButton = Me.Cmd_Save
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(482, 362)
        Me.Controls.Add(Me.Tlp_1)
        Me.Controls.Add(Me.Flp_Buttons)
        Me.Controls.Add(Me.Txt_Seq)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ChequeReceiptIssueAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_ChequeReceiptIssueAddEdit"
        Me.Tlp_1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Discount As System.Windows.Forms.Label
    Friend WithEvents Txt_Discount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Tax As System.Windows.Forms.Label
    Friend WithEvents Txt_Tax As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Cheque As System.Windows.Forms.Label
    Friend WithEvents Dt_Cheque As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Bank As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Bank As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_ChqDetail As System.Windows.Forms.Label
    Friend WithEvents Txt_ChqDetail As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ClearingStatus As System.Windows.Forms.Label
    Friend WithEvents Cmb_ClearingStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ClearingCoa As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ClearingCoa As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Clearing As System.Windows.Forms.Label
    Friend WithEvents Dt_Clearing As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents Txt_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_SaveNew As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Flp_Buttons As System.Windows.Forms.FlowLayoutPanel
End Class
