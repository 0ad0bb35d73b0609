<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ChangePassword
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
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents Txt_Password As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_OK As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.Txt_Password = New System.Windows.Forms.TextBox
        Me.Cmd_OK = New System.Windows.Forms.Button
        Me.Cmd_Cancel = New System.Windows.Forms.Button
        Me.Lbl_UserName = New System.Windows.Forms.Label
        Me.Txt_ConfirmPassword = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Lbl_FormCaption = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.BackColor = System.Drawing.Color.White
        Me.UsernameLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.UsernameLabel.Location = New System.Drawing.Point(12, 48)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(220, 23)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "&User name"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.BackColor = System.Drawing.Color.White
        Me.PasswordLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.PasswordLabel.Location = New System.Drawing.Point(12, 95)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Password
        '
        Me.Txt_Password.BackColor = System.Drawing.Color.White
        Me.Txt_Password.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Password.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Password.Location = New System.Drawing.Point(12, 115)
        Me.Txt_Password.Name = "Txt_Password"
        Me.Txt_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Txt_Password.Size = New System.Drawing.Size(220, 25)
        Me.Txt_Password.TabIndex = 3
        '
        'Cmd_OK
        '
        Me.Cmd_OK.BackColor = System.Drawing.Color.DarkOrange
        Me.Cmd_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_OK.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_OK.ForeColor = System.Drawing.Color.White
        Me.Cmd_OK.Location = New System.Drawing.Point(252, 72)
        Me.Cmd_OK.Name = "Cmd_OK"
        Me.Cmd_OK.Size = New System.Drawing.Size(94, 31)
        Me.Cmd_OK.TabIndex = 5
        Me.Cmd_OK.Text = "&OK"
        Me.Cmd_OK.UseVisualStyleBackColor = False
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.DimGray
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(252, 109)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(94, 31)
        Me.Cmd_Cancel.TabIndex = 6
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Lbl_UserName
        '
        Me.Lbl_UserName.BackColor = System.Drawing.Color.White
        Me.Lbl_UserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_UserName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_UserName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_UserName.Location = New System.Drawing.Point(12, 71)
        Me.Lbl_UserName.Name = "Lbl_UserName"
        Me.Lbl_UserName.Size = New System.Drawing.Size(220, 21)
        Me.Lbl_UserName.TabIndex = 6
        Me.Lbl_UserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ConfirmPassword
        '
        Me.Txt_ConfirmPassword.BackColor = System.Drawing.Color.White
        Me.Txt_ConfirmPassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConfirmPassword.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ConfirmPassword.Location = New System.Drawing.Point(12, 161)
        Me.Txt_ConfirmPassword.Name = "Txt_ConfirmPassword"
        Me.Txt_ConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Txt_ConfirmPassword.Size = New System.Drawing.Size(220, 25)
        Me.Txt_ConfirmPassword.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(12, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 23)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Confirm Password"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(358, 34)
        Me.Lbl_FormCaption.TabIndex = 13068
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_ChangePassword
        '
        Me.AcceptButton = Me.Cmd_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(358, 211)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Txt_ConfirmPassword)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_UserName)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Cmd_OK)
        Me.Controls.Add(Me.Txt_Password)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ChangePassword"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_UserName As System.Windows.Forms.Label
    Friend WithEvents Txt_ConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
End Class
