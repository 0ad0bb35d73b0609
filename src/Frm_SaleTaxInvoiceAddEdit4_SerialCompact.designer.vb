<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleTaxInvoiceAddEdit4_SerialCompact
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
        Me.Panel_SaveCancel = New System.Windows.Forms.Panel()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Cmd_SaveNew = New System.Windows.Forms.Button()
        Me.TLP_Item = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Serial = New System.Windows.Forms.TextBox()
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Dt_Expiry = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label()
        Me.Panel_SaveCancel.SuspendLayout()
        Me.TLP_Item.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_SaveCancel
        '
        Me.Panel_SaveCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SaveCancel.AutoSize = True
        Me.Panel_SaveCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_Save)
        Me.Panel_SaveCancel.Controls.Add(Me.Cancel)
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_SaveNew)
        Me.Panel_SaveCancel.Location = New System.Drawing.Point(95, 220)
        Me.Panel_SaveCancel.Name = "Panel_SaveCancel"
        Me.Panel_SaveCancel.Size = New System.Drawing.Size(285, 31)
        Me.Panel_SaveCancel.TabIndex = 4
        '
        'Cmd_Save
        '
        Me.Cmd_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Save.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Save.ForeColor = System.Drawing.Color.White
        Me.Cmd_Save.Location = New System.Drawing.Point(0, 0)
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(94, 28)
        Me.Cmd_Save.TabIndex = 0
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Save.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cancel.ForeColor = System.Drawing.Color.White
        Me.Cancel.Location = New System.Drawing.Point(188, 0)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 28)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "&Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_SaveNew
        '
        Me.Cmd_SaveNew.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_SaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SaveNew.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_SaveNew.ForeColor = System.Drawing.Color.White
        Me.Cmd_SaveNew.Location = New System.Drawing.Point(94, 0)
        Me.Cmd_SaveNew.Name = "Cmd_SaveNew"
        Me.Cmd_SaveNew.Size = New System.Drawing.Size(94, 28)
        Me.Cmd_SaveNew.TabIndex = 3
        Me.Cmd_SaveNew.Text = "Save && &New"
        Me.Cmd_SaveNew.UseVisualStyleBackColor = False
        '
        'TLP_Item
        '
        Me.TLP_Item.AutoSize = True
        Me.TLP_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Item.ColumnCount = 2
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TLP_Item.Controls.Add(Me.Txt_Serial, 1, 0)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib5, 1, 5)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib4, 1, 4)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib3, 1, 3)
        Me.TLP_Item.Controls.Add(Me.Cmb_Attrib2, 1, 2)
        Me.TLP_Item.Controls.Add(Me.Lbl_Serial, 0, 0)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib1, 0, 1)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib2, 0, 2)
        Me.TLP_Item.Controls.Add(Me.Dt_Expiry, 1, 1)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib3, 0, 3)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib4, 0, 4)
        Me.TLP_Item.Controls.Add(Me.Lbl_Attrib5, 0, 5)
        Me.TLP_Item.Location = New System.Drawing.Point(9, 9)
        Me.TLP_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Item.Name = "TLP_Item"
        Me.TLP_Item.RowCount = 6
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TLP_Item.Size = New System.Drawing.Size(370, 192)
        Me.TLP_Item.TabIndex = 5
        '
        'Txt_Serial
        '
        Me.Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Serial.Location = New System.Drawing.Point(83, 3)
        Me.Txt_Serial.Name = "Txt_Serial"
        Me.Txt_Serial.Size = New System.Drawing.Size(277, 27)
        Me.Txt_Serial.TabIndex = 0
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(83, 163)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(277, 28)
        Me.Cmb_Attrib5.Sorted = True
        Me.Cmb_Attrib5.TabIndex = 5
        Me.Cmb_Attrib5.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(83, 131)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(277, 28)
        Me.Cmb_Attrib4.Sorted = True
        Me.Cmb_Attrib4.TabIndex = 4
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(83, 99)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(277, 28)
        Me.Cmb_Attrib3.Sorted = True
        Me.Cmb_Attrib3.TabIndex = 3
        Me.Cmb_Attrib3.Visible = False
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(83, 67)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(277, 28)
        Me.Cmb_Attrib2.Sorted = True
        Me.Cmb_Attrib2.TabIndex = 2
        Me.Cmb_Attrib2.Visible = False
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(46, 20)
        Me.Lbl_Serial.TabIndex = 164
        Me.Lbl_Serial.Text = "Serial"
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 38)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(49, 20)
        Me.Lbl_Attrib1.TabIndex = 166
        Me.Lbl_Attrib1.Text = "Expiry"
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 70)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_Attrib2.TabIndex = 171
        Me.Lbl_Attrib2.Text = "Attribs"
        '
        'Dt_Expiry
        '
        Me.Dt_Expiry.CustomFormat = "MMM dd, yyyy"
        Me.Dt_Expiry.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Expiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Expiry.Location = New System.Drawing.Point(83, 35)
        Me.Dt_Expiry.Name = "Dt_Expiry"
        Me.Dt_Expiry.Size = New System.Drawing.Size(138, 27)
        Me.Dt_Expiry.TabIndex = 1
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(3, 102)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_Attrib3.TabIndex = 172
        Me.Lbl_Attrib3.Text = "Attribs"
        '
        'Lbl_Attrib4
        '
        Me.Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(3, 134)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_Attrib4.TabIndex = 173
        Me.Lbl_Attrib4.Text = "Attribs"
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(3, 166)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_Attrib5.TabIndex = 174
        Me.Lbl_Attrib5.Text = "Attribs"
        '
        'Frm_SaleTaxInvoiceAddEdit4_SerialCompact
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(392, 263)
        Me.Controls.Add(Me.TLP_Item)
        Me.Controls.Add(Me.Panel_SaveCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoiceAddEdit4_SerialCompact"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_SaleTaxInvoiceAddEdit4_SerialCompact"
        Me.Panel_SaveCancel.ResumeLayout(False)
        Me.TLP_Item.ResumeLayout(False)
        Me.TLP_Item.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel_SaveCancel As System.Windows.Forms.Panel
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_SaveNew As System.Windows.Forms.Button
    Friend WithEvents TLP_Item As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_Attrib5 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib4 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib3 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib2 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Serial As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib2 As System.Windows.Forms.Label
    Friend WithEvents Dt_Expiry As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Attrib3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Serial As System.Windows.Forms.TextBox
End Class
