<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ItemsReceipeAddEditD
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Cmb_ItemCategory = New System.Windows.Forms.ComboBox()
        Me.Lbl_VoucherType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Article = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Article = New System.Windows.Forms.Label()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Qty = New System.Windows.Forms.Label()
        Me.Txt_Qty = New System.Windows.Forms.TextBox()
        Me.Cmb_Units = New System.Windows.Forms.ComboBox()
        Me.Cmb_VoucherType = New System.Windows.Forms.ComboBox()
        Me.Lbl_ItemCategory = New System.Windows.Forms.Label()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Lbl_ItemId = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Tlp1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Cmb_ItemCategory)
        Me.Panel1.Controls.Add(Me.Lbl_VoucherType)
        Me.Panel1.Controls.Add(Me.SlcMultiCombo_Article)
        Me.Panel1.Controls.Add(Me.Lbl_Article)
        Me.Panel1.Controls.Add(Me.Tlp1)
        Me.Panel1.Controls.Add(Me.Cmb_VoucherType)
        Me.Panel1.Controls.Add(Me.Lbl_ItemCategory)
        Me.Panel1.Controls.Add(Me.Cmd_Cancel)
        Me.Panel1.Controls.Add(Me.Cmd_Ok)
        Me.Panel1.Controls.Add(Me.Lbl_ItemId)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(491, 166)
        Me.Panel1.TabIndex = 59
        '
        'Cmb_ItemCategory
        '
        Me.Cmb_ItemCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ItemCategory.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ItemCategory.FormattingEnabled = True
        Me.Cmb_ItemCategory.Location = New System.Drawing.Point(99, 47)
        Me.Cmb_ItemCategory.Name = "Cmb_ItemCategory"
        Me.Cmb_ItemCategory.Size = New System.Drawing.Size(275, 25)
        Me.Cmb_ItemCategory.TabIndex = 1
        '
        'Lbl_VoucherType
        '
        Me.Lbl_VoucherType.AutoSize = True
        Me.Lbl_VoucherType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_VoucherType.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VoucherType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_VoucherType.Location = New System.Drawing.Point(11, 15)
        Me.Lbl_VoucherType.Name = "Lbl_VoucherType"
        Me.Lbl_VoucherType.Size = New System.Drawing.Size(80, 19)
        Me.Lbl_VoucherType.TabIndex = 198
        Me.Lbl_VoucherType.Text = "Article Root"
        '
        'SlcMultiCombo_Article
        '
        Me.SlcMultiCombo_Article.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Article.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Article.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_Article.Location = New System.Drawing.Point(97, 83)
        Me.SlcMultiCombo_Article.MyId = ""
        Me.SlcMultiCombo_Article.MyText = ""
        Me.SlcMultiCombo_Article.Name = "SlcMultiCombo_Article"
        Me.SlcMultiCombo_Article.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Article.TabIndex = 2
        '
        'Lbl_Article
        '
        Me.Lbl_Article.AutoSize = True
        Me.Lbl_Article.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Article.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Article.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Article.Location = New System.Drawing.Point(11, 89)
        Me.Lbl_Article.Name = "Lbl_Article"
        Me.Lbl_Article.Size = New System.Drawing.Size(47, 19)
        Me.Lbl_Article.TabIndex = 197
        Me.Lbl_Article.Text = "Article"
        '
        'Tlp1
        '
        Me.Tlp1.ColumnCount = 3
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tlp1.Controls.Add(Me.Lbl_Qty, 0, 0)
        Me.Tlp1.Controls.Add(Me.Txt_Qty, 1, 0)
        Me.Tlp1.Controls.Add(Me.Cmb_Units, 2, 0)
        Me.Tlp1.Location = New System.Drawing.Point(99, 116)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 1
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.Tlp1.Size = New System.Drawing.Size(220, 34)
        Me.Tlp1.TabIndex = 3
        '
        'Lbl_Qty
        '
        Me.Lbl_Qty.AutoSize = True
        Me.Lbl_Qty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Qty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Qty.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Qty.Name = "Lbl_Qty"
        Me.Lbl_Qty.Size = New System.Drawing.Size(53, 19)
        Me.Lbl_Qty.TabIndex = 114
        Me.Lbl_Qty.Text = "Qty (C)"
        '
        'Txt_Qty
        '
        Me.Txt_Qty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Qty.Location = New System.Drawing.Point(68, 3)
        Me.Txt_Qty.Name = "Txt_Qty"
        Me.Txt_Qty.Size = New System.Drawing.Size(53, 25)
        Me.Txt_Qty.TabIndex = 0
        '
        'Cmb_Units
        '
        Me.Cmb_Units.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Units.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Cmb_Units.FormattingEnabled = True
        Me.Cmb_Units.Location = New System.Drawing.Point(143, 3)
        Me.Cmb_Units.Name = "Cmb_Units"
        Me.Cmb_Units.Size = New System.Drawing.Size(63, 25)
        Me.Cmb_Units.TabIndex = 1
        '
        'Cmb_VoucherType
        '
        Me.Cmb_VoucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_VoucherType.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_VoucherType.FormattingEnabled = True
        Me.Cmb_VoucherType.Location = New System.Drawing.Point(99, 12)
        Me.Cmb_VoucherType.Name = "Cmb_VoucherType"
        Me.Cmb_VoucherType.Size = New System.Drawing.Size(275, 25)
        Me.Cmb_VoucherType.TabIndex = 0
        '
        'Lbl_ItemCategory
        '
        Me.Lbl_ItemCategory.AutoSize = True
        Me.Lbl_ItemCategory.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemCategory.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemCategory.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemCategory.Location = New System.Drawing.Point(11, 50)
        Me.Lbl_ItemCategory.Name = "Lbl_ItemCategory"
        Me.Lbl_ItemCategory.Size = New System.Drawing.Size(65, 19)
        Me.Lbl_ItemCategory.TabIndex = 196
        Me.Lbl_ItemCategory.Text = "Category"
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(398, 48)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Cancel.TabIndex = 5
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(398, 14)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Ok.TabIndex = 4
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Lbl_ItemId
        '
        Me.Lbl_ItemId.AutoSize = True
        Me.Lbl_ItemId.Location = New System.Drawing.Point(479, 9)
        Me.Lbl_ItemId.Name = "Lbl_ItemId"
        Me.Lbl_ItemId.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_ItemId.TabIndex = 67
        Me.Lbl_ItemId.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(871, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 19)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Item #"
        Me.Label1.Visible = False
        '
        'Frm_ItemsReceipeAddEditD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(491, 166)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_ItemsReceipeAddEditD"
        Me.Text = "Intredients Add/Edit"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Lbl_ItemId As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_ItemCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_VoucherType As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Article As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Article As System.Windows.Forms.Label
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents Txt_Qty As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Units As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_VoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ItemCategory As System.Windows.Forms.Label
End Class
