<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Schedule_PaymentRecceipt_AddEdit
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
        Me.Lbl_Schedule = New System.Windows.Forms.Label()
        Me.Dt_Schedule = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Description = New System.Windows.Forms.Label()
        Me.Txt_Description = New System.Windows.Forms.TextBox()
        Me.Lbl_Currency = New System.Windows.Forms.Label()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Lbl_AmountType = New System.Windows.Forms.Label()
        Me.Cmb_AmountType = New System.Windows.Forms.ComboBox()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Txt_VoucherId2 = New System.Windows.Forms.TextBox()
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
        Me.Tlp_1.Controls.Add(Me.Lbl_Schedule, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Dt_Schedule, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_Description, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_Description, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Currency, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Cmb_Currency, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_AmountType, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Cmb_AmountType, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Amount, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Txt_Amount, 1, 4)
        Me.Tlp_1.Location = New System.Drawing.Point(5, 5)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 5
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(470, 160)
        Me.Tlp_1.TabIndex = 0
        '
        'Lbl_Schedule
        '
        Me.Lbl_Schedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Schedule.Name = "Lbl_Schedule"
        Me.Lbl_Schedule.Text = "Dated"
        Me.Lbl_Schedule.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_Schedule
        '
        Me.Dt_Schedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dt_Schedule.Name = "Dt_Schedule"
        Me.Dt_Schedule.TabIndex = 1
        Me.Dt_Schedule.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Schedule.CustomFormat = "MMM dd, yyyy"
        '
        'Lbl_Description
        '
        Me.Lbl_Description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Description.Name = "Lbl_Description"
        Me.Lbl_Description.Text = "Description"
        Me.Lbl_Description.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Description
        '
        Me.Txt_Description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Description.Name = "Txt_Description"
        Me.Txt_Description.TabIndex = 2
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
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.TabIndex = 3
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Lbl_AmountType
        '
        Me.Lbl_AmountType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_AmountType.Name = "Lbl_AmountType"
        Me.Lbl_AmountType.Text = "Debit / Credit"
        Me.Lbl_AmountType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_AmountType
        '
        Me.Cmb_AmountType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_AmountType.Name = "Cmb_AmountType"
        Me.Cmb_AmountType.TabIndex = 4
        Me.Cmb_AmountType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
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
        Me.Txt_Amount.TabIndex = 5
        Me.Txt_VoucherId2.Name = "Txt_VoucherId2"
        Me.Txt_VoucherId2.Visible = False
        '
        'Flp_Buttons
        '
        Me.Flp_Buttons.Location = New System.Drawing.Point(5, 170)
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
        'Frm_Schedule_PaymentRecceipt_AddEdit
        '
        Me.AcceptButton = Me.Cmd_Save
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(482, 212)
        Me.Controls.Add(Me.Tlp_1)
        Me.Controls.Add(Me.Flp_Buttons)
        Me.Controls.Add(Me.Txt_VoucherId2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Schedule_PaymentRecceipt_AddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Schedule_PaymentRecceipt_AddEdit"
        Me.Tlp_1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Lbl_Schedule As System.Windows.Forms.Label
    Friend WithEvents Dt_Schedule As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Description As System.Windows.Forms.Label
    Friend WithEvents Txt_Description As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_AmountType As System.Windows.Forms.Label
    Friend WithEvents Cmb_AmountType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_VoucherId2 As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_SaveNew As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Flp_Buttons As System.Windows.Forms.FlowLayoutPanel
End Class
