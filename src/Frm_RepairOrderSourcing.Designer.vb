<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RepairOrderSourcing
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
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Repairer = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Repairer = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Detail = New System.Windows.Forms.Label()
        Me.Txt_Detail = New System.Windows.Forms.TextBox()
        Me.Lbl_Cost = New System.Windows.Forms.Label()
        Me.Txt_Cost = New System.Windows.Forms.TextBox()
        Me.Tlp1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(483, 113)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Cancel.TabIndex = 2
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(399, 113)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Ok.TabIndex = 1
        Me.Cmd_Ok.Text = "&Save"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Tlp1
        '
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 448.0!))
        Me.Tlp1.Controls.Add(Me.Lbl_Repairer, 0, 0)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Repairer, 1, 0)
        Me.Tlp1.Controls.Add(Me.Lbl_Detail, 0, 1)
        Me.Tlp1.Controls.Add(Me.Txt_Detail, 1, 1)
        Me.Tlp1.Controls.Add(Me.Lbl_Cost, 0, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Cost, 1, 2)
        Me.Tlp1.Location = New System.Drawing.Point(5, 5)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 4
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp1.Size = New System.Drawing.Size(564, 105)
        Me.Tlp1.TabIndex = 0
        '
        'Lbl_Repairer
        '
        Me.Lbl_Repairer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Repairer.AutoSize = True
        Me.Lbl_Repairer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Repairer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Repairer.Name = "Lbl_Repairer"
        Me.Lbl_Repairer.TabIndex = 113
        Me.Lbl_Repairer.Text = "Repairer"
        Me.Lbl_Repairer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Repairer
        '
        Me.SlcMultiCombo_Repairer.Name = "SlcMultiCombo_Repairer"
        Me.SlcMultiCombo_Repairer.Size = New System.Drawing.Size(442, 25)
        Me.SlcMultiCombo_Repairer.TabIndex = 3
        '
        'Lbl_Detail
        '
        Me.Lbl_Detail.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Detail.AutoSize = True
        Me.Lbl_Detail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Detail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Detail.Location = New System.Drawing.Point(3, 38)
        Me.Lbl_Detail.Name = "Lbl_Detail"
        Me.Lbl_Detail.Size = New System.Drawing.Size(85, 19)
        Me.Lbl_Detail.TabIndex = 114
        Me.Lbl_Detail.Text = "Detail"
        Me.Lbl_Detail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Detail
        '
        Me.Txt_Detail.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Detail.Location = New System.Drawing.Point(119, 3)
        Me.Txt_Detail.Name = "Txt_Detail"
        Me.Txt_Detail.Size = New System.Drawing.Size(442, 25)
        Me.Txt_Detail.TabIndex = 4
        '
        'Lbl_Cost
        '
        Me.Lbl_Cost.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Cost.AutoSize = True
        Me.Lbl_Cost.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Cost.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Cost.Location = New System.Drawing.Point(3, 38)
        Me.Lbl_Cost.Name = "Lbl_Cost"
        Me.Lbl_Cost.Size = New System.Drawing.Size(59, 19)
        Me.Lbl_Cost.TabIndex = 116
        Me.Lbl_Cost.Text = "Cost"
        Me.Lbl_Cost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Cost
        '
        Me.Txt_Cost.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Cost.Location = New System.Drawing.Point(119, 35)
        Me.Txt_Cost.Name = "Txt_Cost"
        Me.Txt_Cost.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Cost.TabIndex = 5
        '
        'Frm_RepairOrderSourcing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(574, 149)
        Me.Controls.Add(Me.Tlp1)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_RepairOrderSourcing"
        Me.Text = "Repair Sourcing Add/Edit"
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Txt_Cost As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Cost As System.Windows.Forms.Label
    Friend WithEvents Txt_Detail As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Detail As System.Windows.Forms.Label
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Repairer As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Repairer As slcMultiCombo.slcMultiCombo
End Class
