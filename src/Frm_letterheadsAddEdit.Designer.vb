<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_letterheadsAddEdit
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
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_LetterHeadId = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_LetterHeadName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_ShortCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_Address = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_CellNo = New System.Windows.Forms.TextBox()
        Me.Chk_Default = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Location = New System.Drawing.Point(287, 190)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cmd_Cancel.TabIndex = 15
        Me.Cmd_Cancel.Text = "Cance&l"
        Me.Cmd_Cancel.UseVisualStyleBackColor = True
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Location = New System.Drawing.Point(206, 190)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 23)
        Me.Cmd_Ok.TabIndex = 14
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Letter Head #"
        '
        'Lbl_LetterHeadId
        '
        Me.Lbl_LetterHeadId.AutoSize = True
        Me.Lbl_LetterHeadId.Location = New System.Drawing.Point(112, 19)
        Me.Lbl_LetterHeadId.Name = "Lbl_LetterHeadId"
        Me.Lbl_LetterHeadId.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_LetterHeadId.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Name"
        '
        'Txt_LetterHeadName
        '
        Me.Txt_LetterHeadName.Location = New System.Drawing.Point(112, 44)
        Me.Txt_LetterHeadName.Name = "Txt_LetterHeadName"
        Me.Txt_LetterHeadName.Size = New System.Drawing.Size(250, 20)
        Me.Txt_LetterHeadName.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Short Code"
        '
        'Txt_ShortCode
        '
        Me.Txt_ShortCode.Location = New System.Drawing.Point(112, 72)
        Me.Txt_ShortCode.Name = "Txt_ShortCode"
        Me.Txt_ShortCode.Size = New System.Drawing.Size(250, 20)
        Me.Txt_ShortCode.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Address"
        '
        'Txt_Address
        '
        Me.Txt_Address.Location = New System.Drawing.Point(112, 100)
        Me.Txt_Address.Name = "Txt_Address"
        Me.Txt_Address.Size = New System.Drawing.Size(250, 20)
        Me.Txt_Address.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Cell No"
        '
        'Txt_CellNo
        '
        Me.Txt_CellNo.Location = New System.Drawing.Point(112, 128)
        Me.Txt_CellNo.Name = "Txt_CellNo"
        Me.Txt_CellNo.Size = New System.Drawing.Size(250, 20)
        Me.Txt_CellNo.TabIndex = 12
        '
        'Chk_Default
        '
        Me.Chk_Default.AutoSize = True
        Me.Chk_Default.Location = New System.Drawing.Point(112, 156)
        Me.Chk_Default.Name = "Chk_Default"
        Me.Chk_Default.Size = New System.Drawing.Size(60, 17)
        Me.Chk_Default.TabIndex = 13
        Me.Chk_Default.Text = "Default"
        Me.Chk_Default.UseVisualStyleBackColor = True
        '
        'Frm_letterheadsAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(378, 230)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_LetterHeadId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_LetterHeadName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_ShortCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txt_Address)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txt_CellNo)
        Me.Controls.Add(Me.Chk_Default)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_letterheadsAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Letter Head Add/Edit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_LetterHeadId As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_LetterHeadName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_ShortCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_CellNo As System.Windows.Forms.TextBox
    Friend WithEvents Chk_Default As System.Windows.Forms.CheckBox
End Class
