<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleTaxInvoice4_AddMultiple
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
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tlp_OkCancel = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Lbl_Category = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Category = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Class = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Class = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Item = New System.Windows.Forms.Label()
        Me.Grd_UnInvoicedDCs = New System.Windows.Forms.DataGridView()
        Me.Cmd_Show = New System.Windows.Forms.Button()
        Me.Txt_Item = New System.Windows.Forms.TextBox()
        Me.Grd_CustJobTrans = New System.Windows.Forms.DataGridView()
        Me.Tlp_OkCancel.SuspendLayout()
        CType(Me.Grd_UnInvoicedDCs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_CustJobTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tlp_OkCancel
        '
        Me.Tlp_OkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tlp_OkCancel.ColumnCount = 2
        Me.Tlp_OkCancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp_OkCancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp_OkCancel.Controls.Add(Me.Cmd_Cancel, 0, 0)
        Me.Tlp_OkCancel.Controls.Add(Me.Cmd_Ok, 0, 0)
        Me.Tlp_OkCancel.Location = New System.Drawing.Point(502, 471)
        Me.Tlp_OkCancel.Name = "Tlp_OkCancel"
        Me.Tlp_OkCancel.RowCount = 1
        Me.Tlp_OkCancel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp_OkCancel.Size = New System.Drawing.Size(214, 38)
        Me.Tlp_OkCancel.TabIndex = 4
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(110, 3)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(100, 31)
        Me.Cmd_Cancel.TabIndex = 1
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(100, 31)
        Me.Cmd_Ok.TabIndex = 0
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Lbl_Category
        '
        Me.Lbl_Category.AutoSize = True
        Me.Lbl_Category.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Category.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Category.Location = New System.Drawing.Point(2, 17)
        Me.Lbl_Category.Name = "Lbl_Category"
        Me.Lbl_Category.Size = New System.Drawing.Size(55, 15)
        Me.Lbl_Category.TabIndex = 5019
        Me.Lbl_Category.Text = "Category"
        '
        'SlcMultiCombo_Category
        '
        Me.SlcMultiCombo_Category.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Category.Location = New System.Drawing.Point(75, 17)
        Me.SlcMultiCombo_Category.MyId = ""
        Me.SlcMultiCombo_Category.MyText = ""
        Me.SlcMultiCombo_Category.Name = "SlcMultiCombo_Category"
        Me.SlcMultiCombo_Category.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Category.TabIndex = 0
        '
        'Lbl_Class
        '
        Me.Lbl_Class.AutoSize = True
        Me.Lbl_Class.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Class.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Class.Location = New System.Drawing.Point(2, 43)
        Me.Lbl_Class.Name = "Lbl_Class"
        Me.Lbl_Class.Size = New System.Drawing.Size(34, 15)
        Me.Lbl_Class.TabIndex = 5021
        Me.Lbl_Class.Text = "Class"
        '
        'SlcMultiCombo_Class
        '
        Me.SlcMultiCombo_Class.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Class.Location = New System.Drawing.Point(75, 43)
        Me.SlcMultiCombo_Class.MyId = ""
        Me.SlcMultiCombo_Class.MyText = ""
        Me.SlcMultiCombo_Class.Name = "SlcMultiCombo_Class"
        Me.SlcMultiCombo_Class.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Class.TabIndex = 1
        '
        'Lbl_Item
        '
        Me.Lbl_Item.AutoSize = True
        Me.Lbl_Item.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Item.Location = New System.Drawing.Point(2, 69)
        Me.Lbl_Item.Name = "Lbl_Item"
        Me.Lbl_Item.Size = New System.Drawing.Size(31, 15)
        Me.Lbl_Item.TabIndex = 5023
        Me.Lbl_Item.Text = "Item"
        '
        'Grd_UnInvoicedDCs
        '
        Me.Grd_UnInvoicedDCs.AllowUserToAddRows = False
        Me.Grd_UnInvoicedDCs.AllowUserToDeleteRows = False
        Me.Grd_UnInvoicedDCs.AllowUserToResizeRows = False
        Me.Grd_UnInvoicedDCs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_UnInvoicedDCs.BackgroundColor = System.Drawing.Color.White
        Me.Grd_UnInvoicedDCs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle91.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle91.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle91.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle91.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle91.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_UnInvoicedDCs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle91
        Me.Grd_UnInvoicedDCs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle92.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle92.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle92.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle92.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle92.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_UnInvoicedDCs.DefaultCellStyle = DataGridViewCellStyle92
        Me.Grd_UnInvoicedDCs.GridColor = System.Drawing.Color.White
        Me.Grd_UnInvoicedDCs.Location = New System.Drawing.Point(5, 97)
        Me.Grd_UnInvoicedDCs.MultiSelect = False
        Me.Grd_UnInvoicedDCs.Name = "Grd_UnInvoicedDCs"
        Me.Grd_UnInvoicedDCs.ReadOnly = True
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle93.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_UnInvoicedDCs.RowHeadersDefaultCellStyle = DataGridViewCellStyle93
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grd_UnInvoicedDCs.RowsDefaultCellStyle = DataGridViewCellStyle94
        Me.Grd_UnInvoicedDCs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_UnInvoicedDCs.Size = New System.Drawing.Size(711, 368)
        Me.Grd_UnInvoicedDCs.TabIndex = 4
        '
        'Cmd_Show
        '
        Me.Cmd_Show.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Show.BackColor = System.Drawing.Color.YellowGreen
        Me.Cmd_Show.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Show.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Show.ForeColor = System.Drawing.Color.White
        Me.Cmd_Show.Location = New System.Drawing.Point(616, 60)
        Me.Cmd_Show.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Show.Name = "Cmd_Show"
        Me.Cmd_Show.Size = New System.Drawing.Size(100, 31)
        Me.Cmd_Show.TabIndex = 3
        Me.Cmd_Show.Text = "&Show"
        Me.Cmd_Show.UseVisualStyleBackColor = False
        '
        'Txt_Item
        '
        Me.Txt_Item.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Item.Location = New System.Drawing.Point(75, 69)
        Me.Txt_Item.MaxLength = 249
        Me.Txt_Item.Name = "Txt_Item"
        Me.Txt_Item.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Item.TabIndex = 2
        '
        'Grd_CustJobTrans
        '
        Me.Grd_CustJobTrans.AllowUserToAddRows = False
        Me.Grd_CustJobTrans.AllowUserToDeleteRows = False
        Me.Grd_CustJobTrans.AllowUserToResizeRows = False
        Me.Grd_CustJobTrans.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_CustJobTrans.BackgroundColor = System.Drawing.Color.White
        Me.Grd_CustJobTrans.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle95.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle95.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle95.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle95.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle95.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_CustJobTrans.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle95
        Me.Grd_CustJobTrans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle96.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle96.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle96.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle96.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle96.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_CustJobTrans.DefaultCellStyle = DataGridViewCellStyle96
        Me.Grd_CustJobTrans.GridColor = System.Drawing.Color.White
        Me.Grd_CustJobTrans.Location = New System.Drawing.Point(722, 4)
        Me.Grd_CustJobTrans.MultiSelect = False
        Me.Grd_CustJobTrans.Name = "Grd_CustJobTrans"
        Me.Grd_CustJobTrans.ReadOnly = True
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle97.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle97.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle97.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle97.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle97.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_CustJobTrans.RowHeadersDefaultCellStyle = DataGridViewCellStyle97
        DataGridViewCellStyle98.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grd_CustJobTrans.RowsDefaultCellStyle = DataGridViewCellStyle98
        Me.Grd_CustJobTrans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_CustJobTrans.Size = New System.Drawing.Size(454, 514)
        Me.Grd_CustJobTrans.TabIndex = 5024
        '
        'Frm_SaleTaxInvoice3_AddMultiple
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1180, 521)
        Me.Controls.Add(Me.Grd_CustJobTrans)
        Me.Controls.Add(Me.Txt_Item)
        Me.Controls.Add(Me.Cmd_Show)
        Me.Controls.Add(Me.Grd_UnInvoicedDCs)
        Me.Controls.Add(Me.Lbl_Item)
        Me.Controls.Add(Me.Lbl_Class)
        Me.Controls.Add(Me.SlcMultiCombo_Class)
        Me.Controls.Add(Me.Lbl_Category)
        Me.Controls.Add(Me.SlcMultiCombo_Category)
        Me.Controls.Add(Me.Tlp_OkCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoice3_AddMultiple"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_SaleTaxInvoice3_AddMultiple"
        Me.Tlp_OkCancel.ResumeLayout(False)
        CType(Me.Grd_UnInvoicedDCs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_CustJobTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tlp_OkCancel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Lbl_Category As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Category As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Class As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Class As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Item As System.Windows.Forms.Label
    Friend WithEvents Grd_UnInvoicedDCs As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_Show As System.Windows.Forms.Button
    Friend WithEvents Txt_Item As System.Windows.Forms.TextBox
    Friend WithEvents Grd_CustJobTrans As System.Windows.Forms.DataGridView
End Class
