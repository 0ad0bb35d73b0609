<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CoaTypeAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The dialog disposes itself from its own buttons while its ShowDialog runs; under Mono that
        ' loop then waits for ever, so a modal dialog is closed first (ShowDialog returns) and the
        ' caller's Dispose after ShowDialog frees it.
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
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Txt_CoaTypeName = New System.Windows.Forms.TextBox()
        Me.Lbl_CoaTypeId = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Location = New System.Drawing.Point(201, 79)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cmd_Cancel.TabIndex = 15
        Me.Cmd_Cancel.Text = "Cance&l"
        Me.Cmd_Cancel.UseVisualStyleBackColor = True
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Location = New System.Drawing.Point(120, 79)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 23)
        Me.Cmd_Ok.TabIndex = 14
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = True
        '
        'Txt_CoaTypeName
        '
        Me.Txt_CoaTypeName.Location = New System.Drawing.Point(112, 41)
        Me.Txt_CoaTypeName.Name = "Txt_CoaTypeName"
        Me.Txt_CoaTypeName.Size = New System.Drawing.Size(166, 20)
        Me.Txt_CoaTypeName.TabIndex = 12
        '
        'Lbl_CoaTypeId
        '
        Me.Lbl_CoaTypeId.AutoSize = True
        Me.Lbl_CoaTypeId.Location = New System.Drawing.Point(112, 16)
        Me.Lbl_CoaTypeId.Name = "Lbl_CoaTypeId"
        Me.Lbl_CoaTypeId.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_CoaTypeId.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Group Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Group #"
        '
        'Frm_CoaTypeAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(292, 118)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Txt_CoaTypeName)
        Me.Controls.Add(Me.Lbl_CoaTypeId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CoaTypeAddEdit"
        Me.Text = "Group Add/Edit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Txt_CoaTypeName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CoaTypeId As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
