<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ProcessingRiceDustPowderAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Under Mono a dialog that disposes itself inside its own ShowDialog waits for ever, so a
        ' modal dialog is closed first (ShowDialog returns) and the caller's Dispose frees it.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Article = New System.Windows.Forms.Label()
        Me.Cmb_Article = New System.Windows.Forms.ComboBox()
        Me.Lbl_Weight = New System.Windows.Forms.Label()
        Me.Txt_Weight = New System.Windows.Forms.TextBox()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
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
        Me.Cmd_Cancel.Location = New System.Drawing.Point(483, 143)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Cancel.TabIndex = 10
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
        Me.Cmd_Ok.Location = New System.Drawing.Point(399, 143)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Ok.TabIndex = 9
        Me.Cmd_Ok.Text = "&Save"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Tlp1
        '
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 448.0!))
        Me.Tlp1.Controls.Add(Me.Lbl_Article, 0, 0)
        Me.Tlp1.Controls.Add(Me.Cmb_Article, 1, 0)
        Me.Tlp1.Controls.Add(Me.Lbl_Weight, 0, 1)
        Me.Tlp1.Controls.Add(Me.Txt_Weight, 1, 1)
        Me.Tlp1.Controls.Add(Me.Lbl_Rate, 0, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Rate, 1, 2)
        Me.Tlp1.Controls.Add(Me.Lbl_Amount, 0, 3)
        Me.Tlp1.Controls.Add(Me.Txt_Amount, 1, 3)
        Me.Tlp1.Location = New System.Drawing.Point(5, 5)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 4
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.Size = New System.Drawing.Size(564, 132)
        Me.Tlp1.TabIndex = 0
        '
        'Lbl_Article
        '
        Me.Lbl_Article.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Article.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Article.Name = "Lbl_Article"
        Me.Lbl_Article.Text = "Item"
        Me.Lbl_Article.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Article
        '
        Me.Cmb_Article.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_Article.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Article.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmb_Article.Name = "Cmb_Article"
        Me.Cmb_Article.TabIndex = 1
        '
        'Lbl_Weight
        '
        Me.Lbl_Weight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Weight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Weight.Name = "Lbl_Weight"
        Me.Lbl_Weight.Text = "Wt. (Kg.)"
        Me.Lbl_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Weight
        '
        Me.Txt_Weight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Weight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Weight.Name = "Txt_Weight"
        Me.Txt_Weight.TabIndex = 2
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Text = "Rate (Mnd.)"
        Me.Lbl_Rate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.TabIndex = 3
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Amount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Text = "Amount"
        Me.Lbl_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Amount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.TabIndex = 4
        '
        'Frm_ProcessingRiceDustPowderAddEdit
        '
        Me.AcceptButton = Me.Cmd_Ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(574, 185)
        Me.Controls.Add(Me.Tlp1)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ProcessingRiceDustPowderAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_ProcessingRiceDustPowderAddEdit"
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Article As System.Windows.Forms.Label
    Friend WithEvents Cmb_Article As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Weight As System.Windows.Forms.Label
    Friend WithEvents Txt_Weight As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents Txt_Rate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
End Class
