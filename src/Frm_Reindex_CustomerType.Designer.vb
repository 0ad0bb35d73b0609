<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Reindex_CustomerType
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
        Me.Cmd_StopReindex = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Cmb_User = New System.Windows.Forms.ComboBox
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Cmb_Company = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Cmd_StartReindex = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Cmd_StopReindex
        '
        Me.Cmd_StopReindex.AutoSize = True
        Me.Cmd_StopReindex.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Cmd_StopReindex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_StopReindex.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_StopReindex.ForeColor = System.Drawing.Color.Black
        Me.Cmd_StopReindex.Location = New System.Drawing.Point(33, 105)
        Me.Cmd_StopReindex.Name = "Cmd_StopReindex"
        Me.Cmd_StopReindex.Size = New System.Drawing.Size(140, 32)
        Me.Cmd_StopReindex.TabIndex = 13096
        Me.Cmd_StopReindex.Text = "Stop Reindex"
        Me.Cmd_StopReindex.UseVisualStyleBackColor = False
        Me.Cmd_StopReindex.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(24, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 17)
        Me.Label5.TabIndex = 13095
        Me.Label5.Text = "User"
        '
        'Cmb_User
        '
        Me.Cmb_User.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_User.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_User.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_User.FormattingEnabled = True
        Me.Cmb_User.Location = New System.Drawing.Point(24, 44)
        Me.Cmb_User.Name = "Cmb_User"
        Me.Cmb_User.Size = New System.Drawing.Size(139, 25)
        Me.Cmb_User.TabIndex = 13094
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(170, 44)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(139, 25)
        Me.Cmb_FiscalYear.TabIndex = 13090
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(170, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 17)
        Me.Label8.TabIndex = 13092
        Me.Label8.Text = "Fiscal Year"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(317, 44)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(281, 25)
        Me.Cmb_Company.TabIndex = 13091
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(317, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 17)
        Me.Label9.TabIndex = 13093
        Me.Label9.Text = "Company"
        '
        'Cmd_StartReindex
        '
        Me.Cmd_StartReindex.AutoSize = True
        Me.Cmd_StartReindex.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Cmd_StartReindex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_StartReindex.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_StartReindex.ForeColor = System.Drawing.Color.White
        Me.Cmd_StartReindex.Location = New System.Drawing.Point(24, 104)
        Me.Cmd_StartReindex.Name = "Cmd_StartReindex"
        Me.Cmd_StartReindex.Size = New System.Drawing.Size(140, 32)
        Me.Cmd_StartReindex.TabIndex = 13089
        Me.Cmd_StartReindex.Text = "Start Reindex"
        Me.Cmd_StartReindex.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 24)
        Me.Label1.TabIndex = 13088
        Me.Label1.Text = "Label1"
        '
        'Frm_Reindex_CustomerType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 378)
        Me.Controls.Add(Me.Cmd_StopReindex)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Cmb_User)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Cmd_StartReindex)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_Reindex_CustomerType"
        Me.Text = "Frm_Reindex"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_StopReindex As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmb_User As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmd_StartReindex As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
