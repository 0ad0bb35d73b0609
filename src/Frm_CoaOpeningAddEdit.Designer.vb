<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CoaOpeningAddEdit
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
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_Account = New System.Windows.Forms.Label()
        Me.Lbl_Currency = New System.Windows.Forms.Label()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Lbl_Rep = New System.Windows.Forms.Label()
        Me.Cmb_Rep = New System.Windows.Forms.ComboBox()
        Me.Lbl_Tag = New System.Windows.Forms.Label()
        Me.Cmb_Tag = New System.Windows.Forms.ComboBox()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Lbl_DrCr = New System.Windows.Forms.Label()
        Me.Cmb_DrCr = New System.Windows.Forms.ComboBox()
        Me.Lbl_Narration = New System.Windows.Forms.Label()
        Me.Txt_Narration = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Account"
        Me.Lbl_Account.AutoSize = True
        Me.Lbl_Account.Location = New System.Drawing.Point(112, 15)
        Me.Lbl_Account.Name = "Lbl_Account"
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.Location = New System.Drawing.Point(10, 45)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Text = "Currency"
        Me.Cmb_Currency.Location = New System.Drawing.Point(112, 42)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(220, 20)
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lbl_Rep.AutoSize = True
        Me.Lbl_Rep.Location = New System.Drawing.Point(10, 75)
        Me.Lbl_Rep.Name = "Lbl_Rep"
        Me.Lbl_Rep.Text = "Rep."
        Me.Cmb_Rep.Location = New System.Drawing.Point(112, 72)
        Me.Cmb_Rep.Name = "Cmb_Rep"
        Me.Cmb_Rep.Size = New System.Drawing.Size(220, 20)
        Me.Cmb_Rep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lbl_Tag.AutoSize = True
        Me.Lbl_Tag.Location = New System.Drawing.Point(10, 105)
        Me.Lbl_Tag.Name = "Lbl_Tag"
        Me.Lbl_Tag.Text = "Tag"
        Me.Cmb_Tag.Location = New System.Drawing.Point(112, 102)
        Me.Cmb_Tag.Name = "Cmb_Tag"
        Me.Cmb_Tag.Size = New System.Drawing.Size(220, 20)
        Me.Cmb_Tag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lbl_Amount.AutoSize = True
        Me.Lbl_Amount.Location = New System.Drawing.Point(10, 135)
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Text = "Amount"
        Me.Txt_Amount.Location = New System.Drawing.Point(112, 132)
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.Size = New System.Drawing.Size(220, 20)
        Me.Lbl_DrCr.AutoSize = True
        Me.Lbl_DrCr.Location = New System.Drawing.Point(10, 165)
        Me.Lbl_DrCr.Name = "Lbl_DrCr"
        Me.Lbl_DrCr.Text = "Debit / Credit"
        Me.Cmb_DrCr.Location = New System.Drawing.Point(112, 162)
        Me.Cmb_DrCr.Name = "Cmb_DrCr"
        Me.Cmb_DrCr.Size = New System.Drawing.Size(220, 20)
        Me.Cmb_DrCr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lbl_Narration.AutoSize = True
        Me.Lbl_Narration.Location = New System.Drawing.Point(10, 195)
        Me.Lbl_Narration.Name = "Lbl_Narration"
        Me.Lbl_Narration.Text = "Narration"
        Me.Txt_Narration.Location = New System.Drawing.Point(112, 192)
        Me.Txt_Narration.Name = "Txt_Narration"
        Me.Txt_Narration.Size = New System.Drawing.Size(220, 20)
        Me.Cmb_DrCr.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Cmd_Ok.Location = New System.Drawing.Point(176, 228)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 23)
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = True
        Me.Cmd_Cancel.Location = New System.Drawing.Point(257, 228)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cmd_Cancel.Text = "Cance&l"
        Me.Cmd_Cancel.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(348, 268)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_Account)
        Me.Controls.Add(Me.Lbl_Currency)
        Me.Controls.Add(Me.Cmb_Currency)
        Me.Controls.Add(Me.Lbl_Rep)
        Me.Controls.Add(Me.Cmb_Rep)
        Me.Controls.Add(Me.Lbl_Tag)
        Me.Controls.Add(Me.Cmb_Tag)
        Me.Controls.Add(Me.Lbl_Amount)
        Me.Controls.Add(Me.Txt_Amount)
        Me.Controls.Add(Me.Lbl_DrCr)
        Me.Controls.Add(Me.Cmb_DrCr)
        Me.Controls.Add(Me.Lbl_Narration)
        Me.Controls.Add(Me.Txt_Narration)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CoaOpeningAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opening Balance Add/Edit"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Account As System.Windows.Forms.Label
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Rep As System.Windows.Forms.Label
    Friend WithEvents Cmb_Rep As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Tag As System.Windows.Forms.Label
    Friend WithEvents Cmb_Tag As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DrCr As System.Windows.Forms.Label
    Friend WithEvents Cmb_DrCr As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Narration As System.Windows.Forms.Label
    Friend WithEvents Txt_Narration As System.Windows.Forms.TextBox
End Class
