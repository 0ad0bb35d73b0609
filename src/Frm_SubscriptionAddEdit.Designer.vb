<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SubscriptionAddEdit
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
        Me.Lbl_Subscribable = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Subscribable = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Detail = New System.Windows.Forms.Label()
        Me.Txt_Detail = New System.Windows.Forms.TextBox()
        Me.Lbl_Starting = New System.Windows.Forms.Label()
        Me.Dt_Starting = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Ending = New System.Windows.Forms.Label()
        Me.Dt_Ending = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Qty = New System.Windows.Forms.Label()
        Me.Txt_Qty = New System.Windows.Forms.TextBox()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Lbl_DiscPercent = New System.Windows.Forms.Label()
        Me.Txt_DiscPercent = New System.Windows.Forms.TextBox()
        Me.Lbl_DiscValue = New System.Windows.Forms.Label()
        Me.Txt_DiscValue = New System.Windows.Forms.TextBox()
        Me.Lbl_TaxPercent = New System.Windows.Forms.Label()
        Me.Txt_TaxPercent = New System.Windows.Forms.TextBox()
        Me.Lbl_TaxValue = New System.Windows.Forms.Label()
        Me.Txt_TaxValue = New System.Windows.Forms.TextBox()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Txt_SubscriptionDId = New System.Windows.Forms.TextBox()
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
        Me.Tlp_1.Controls.Add(Me.Lbl_Subscribable, 0, 0)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Subscribable, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_Detail, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_Detail, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Starting, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Dt_Starting, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_Ending, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Dt_Ending, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Qty, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Txt_Qty, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Lbl_Rate, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_Rate, 1, 5)
        Me.Tlp_1.Controls.Add(Me.Lbl_DiscPercent, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Txt_DiscPercent, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Lbl_DiscValue, 0, 7)
        Me.Tlp_1.Controls.Add(Me.Txt_DiscValue, 1, 7)
        Me.Tlp_1.Controls.Add(Me.Lbl_TaxPercent, 0, 8)
        Me.Tlp_1.Controls.Add(Me.Txt_TaxPercent, 1, 8)
        Me.Tlp_1.Controls.Add(Me.Lbl_TaxValue, 0, 9)
        Me.Tlp_1.Controls.Add(Me.Txt_TaxValue, 1, 9)
        Me.Tlp_1.Controls.Add(Me.Lbl_Amount, 0, 10)
        Me.Tlp_1.Controls.Add(Me.Txt_Amount, 1, 10)
        Me.Tlp_1.Location = New System.Drawing.Point(5, 5)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 11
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
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(470, 340)
        Me.Tlp_1.TabIndex = 0
        '
        'Lbl_Subscribable
        '
        Me.Lbl_Subscribable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Subscribable.Name = "Lbl_Subscribable"
        Me.Lbl_Subscribable.Text = "Subscribable"
        Me.Lbl_Subscribable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Subscribable
        '
        Me.SlcMultiCombo_Subscribable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SlcMultiCombo_Subscribable.Name = "SlcMultiCombo_Subscribable"
        Me.SlcMultiCombo_Subscribable.TabIndex = 1
        '
        'Lbl_Detail
        '
        Me.Lbl_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Detail.Name = "Lbl_Detail"
        Me.Lbl_Detail.Text = "Detail"
        Me.Lbl_Detail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Detail
        '
        Me.Txt_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Detail.Name = "Txt_Detail"
        Me.Txt_Detail.TabIndex = 2
        '
        'Lbl_Starting
        '
        Me.Lbl_Starting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Starting.Name = "Lbl_Starting"
        Me.Lbl_Starting.Text = "From"
        Me.Lbl_Starting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_Starting
        '
        Me.Dt_Starting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dt_Starting.Name = "Dt_Starting"
        Me.Dt_Starting.TabIndex = 3
        Me.Dt_Starting.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Starting.CustomFormat = "MMM dd, yyyy"
        '
        'Lbl_Ending
        '
        Me.Lbl_Ending.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Ending.Name = "Lbl_Ending"
        Me.Lbl_Ending.Text = "To"
        Me.Lbl_Ending.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_Ending
        '
        Me.Dt_Ending.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dt_Ending.Name = "Dt_Ending"
        Me.Dt_Ending.TabIndex = 4
        Me.Dt_Ending.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Ending.CustomFormat = "MMM dd, yyyy"
        '
        'Lbl_Qty
        '
        Me.Lbl_Qty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Qty.Name = "Lbl_Qty"
        Me.Lbl_Qty.Text = "Qty"
        Me.Lbl_Qty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Qty
        '
        Me.Txt_Qty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Qty.Name = "Txt_Qty"
        Me.Txt_Qty.TabIndex = 5
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Text = "Rate"
        Me.Lbl_Rate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.TabIndex = 6
        '
        'Lbl_DiscPercent
        '
        Me.Lbl_DiscPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_DiscPercent.Name = "Lbl_DiscPercent"
        Me.Lbl_DiscPercent.Text = "Disc. %"
        Me.Lbl_DiscPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DiscPercent
        '
        Me.Txt_DiscPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_DiscPercent.Name = "Txt_DiscPercent"
        Me.Txt_DiscPercent.TabIndex = 7
        '
        'Lbl_DiscValue
        '
        Me.Lbl_DiscValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_DiscValue.Name = "Lbl_DiscValue"
        Me.Lbl_DiscValue.Text = "Disc. Value"
        Me.Lbl_DiscValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DiscValue
        '
        Me.Txt_DiscValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_DiscValue.Name = "Txt_DiscValue"
        Me.Txt_DiscValue.TabIndex = 8
        '
        'Lbl_TaxPercent
        '
        Me.Lbl_TaxPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TaxPercent.Name = "Lbl_TaxPercent"
        Me.Lbl_TaxPercent.Text = "Tax %"
        Me.Lbl_TaxPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TaxPercent
        '
        Me.Txt_TaxPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TaxPercent.Name = "Txt_TaxPercent"
        Me.Txt_TaxPercent.TabIndex = 9
        '
        'Lbl_TaxValue
        '
        Me.Lbl_TaxValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TaxValue.Name = "Lbl_TaxValue"
        Me.Lbl_TaxValue.Text = "Tax Value"
        Me.Lbl_TaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TaxValue
        '
        Me.Txt_TaxValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TaxValue.Name = "Txt_TaxValue"
        Me.Txt_TaxValue.TabIndex = 10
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
        Me.Txt_Amount.TabIndex = 11
        Me.Txt_SubscriptionDId.Name = "Txt_SubscriptionDId"
        Me.Txt_SubscriptionDId.Visible = False
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Visible = False
        '
        'Flp_Buttons
        '
        Me.Flp_Buttons.Location = New System.Drawing.Point(5, 350)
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
        'Frm_SubscriptionAddEdit
        '
        Me.AcceptButton = Me.Cmd_Save
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(482, 392)
        Me.Controls.Add(Me.Tlp_1)
        Me.Controls.Add(Me.Flp_Buttons)
        Me.Controls.Add(Me.Txt_SubscriptionDId)
        Me.Controls.Add(Me.Txt_Seq)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SubscriptionAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_SubscriptionAddEdit"
        Me.Tlp_1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Lbl_Subscribable As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Subscribable As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Detail As System.Windows.Forms.Label
    Friend WithEvents Txt_Detail As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Starting As System.Windows.Forms.Label
    Friend WithEvents Dt_Starting As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Ending As System.Windows.Forms.Label
    Friend WithEvents Dt_Ending As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents Txt_Qty As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents Txt_Rate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DiscPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_DiscPercent As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DiscValue As System.Windows.Forms.Label
    Friend WithEvents Txt_DiscValue As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_TaxPercent As System.Windows.Forms.Label
    Friend WithEvents Txt_TaxPercent As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_TaxValue As System.Windows.Forms.Label
    Friend WithEvents Txt_TaxValue As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Txt_SubscriptionDId As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_SaveNew As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Flp_Buttons As System.Windows.Forms.FlowLayoutPanel
End Class
