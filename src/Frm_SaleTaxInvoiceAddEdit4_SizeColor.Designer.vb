<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleTaxInvoiceAddEdit4_SizeColor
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel_SaveCancel = New System.Windows.Forms.Panel()
        Me.Cmd_Save = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Cmd_SaveNew = New System.Windows.Forms.Button()
        Me.TLP_Item = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_item = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Grd_Items_SizeColor = New System.Windows.Forms.DataGridView()
        Me.TLP_QtyRate = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Amount = New System.Windows.Forms.Label()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Qty = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Tlp_Locations = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_ToLocation = New System.Windows.Forms.Label()
        Me.Lbl_FromLocation = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_FromLocation = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_ToLocation = New slcMultiCombo.slcMultiCombo()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel_SaveCancel.SuspendLayout()
        Me.TLP_Item.SuspendLayout()
        CType(Me.Grd_Items_SizeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TLP_QtyRate.SuspendLayout()
        Me.Tlp_Locations.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_SaveCancel
        '
        Me.Panel_SaveCancel.AutoSize = True
        Me.Panel_SaveCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_Save)
        Me.Panel_SaveCancel.Controls.Add(Me.Cancel)
        Me.Panel_SaveCancel.Controls.Add(Me.Cmd_SaveNew)
        Me.Panel_SaveCancel.Location = New System.Drawing.Point(392, 2)
        Me.Panel_SaveCancel.Name = "Panel_SaveCancel"
        Me.Panel_SaveCancel.Size = New System.Drawing.Size(285, 31)
        Me.Panel_SaveCancel.TabIndex = 2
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
        Me.Cmd_Save.TabIndex = 2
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
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TLP_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 328.0!))
        Me.TLP_Item.Controls.Add(Me.Lbl_item, 0, 0)
        Me.TLP_Item.Controls.Add(Me.SlcMultiCombo_Item, 1, 0)
        Me.TLP_Item.Location = New System.Drawing.Point(0, 52)
        Me.TLP_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Item.Name = "TLP_Item"
        Me.TLP_Item.RowCount = 1
        Me.TLP_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_Item.Size = New System.Drawing.Size(370, 26)
        Me.TLP_Item.TabIndex = 1
        '
        'Lbl_item
        '
        Me.Lbl_item.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_item.AutoSize = True
        Me.Lbl_item.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_item.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_item.Name = "Lbl_item"
        Me.Lbl_item.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_item.TabIndex = 66
        Me.Lbl_item.Text = "Item"
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(45, 3)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 6
        '
        'Grd_Items_SizeColor
        '
        Me.Grd_Items_SizeColor.AllowUserToAddRows = False
        Me.Grd_Items_SizeColor.AllowUserToDeleteRows = False
        Me.Grd_Items_SizeColor.AllowUserToResizeColumns = False
        Me.Grd_Items_SizeColor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Items_SizeColor.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Items_SizeColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Items_SizeColor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.Grd_Items_SizeColor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Items_SizeColor.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Items_SizeColor.GridColor = System.Drawing.Color.White
        Me.Grd_Items_SizeColor.Location = New System.Drawing.Point(9, 111)
        Me.Grd_Items_SizeColor.MultiSelect = False
        Me.Grd_Items_SizeColor.Name = "Grd_Items_SizeColor"
        Me.Grd_Items_SizeColor.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Items_SizeColor.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Items_SizeColor.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.Grd_Items_SizeColor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Items_SizeColor.ShowCellErrors = False
        Me.Grd_Items_SizeColor.ShowCellToolTips = False
        Me.Grd_Items_SizeColor.ShowEditingIcon = False
        Me.Grd_Items_SizeColor.ShowRowErrors = False
        Me.Grd_Items_SizeColor.Size = New System.Drawing.Size(668, 234)
        Me.Grd_Items_SizeColor.TabIndex = 1
        '
        'TLP_QtyRate
        '
        Me.TLP_QtyRate.AutoSize = True
        Me.TLP_QtyRate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_QtyRate.ColumnCount = 6
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Amount, 5, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Amount, 4, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty, 3, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Label1, 2, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Rate, 0, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Rate, 1, 0)
        Me.TLP_QtyRate.Location = New System.Drawing.Point(0, 78)
        Me.TLP_QtyRate.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_QtyRate.Name = "TLP_QtyRate"
        Me.TLP_QtyRate.RowCount = 1
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TLP_QtyRate.Size = New System.Drawing.Size(460, 26)
        Me.TLP_QtyRate.TabIndex = 2
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Amount.AutoSize = True
        Me.Txt_Amount.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Txt_Amount.ForeColor = System.Drawing.Color.Black
        Me.Txt_Amount.Location = New System.Drawing.Point(398, 0)
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.Size = New System.Drawing.Size(23, 25)
        Me.Txt_Amount.TabIndex = 130
        Me.Txt_Amount.Text = "0"
        Me.Txt_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Amount.AutoSize = True
        Me.Lbl_Amount.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.Lbl_Amount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Amount.Location = New System.Drawing.Point(275, 0)
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Size = New System.Drawing.Size(79, 25)
        Me.Lbl_Amount.TabIndex = 129
        Me.Lbl_Amount.Text = "Amount"
        Me.Lbl_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Qty
        '
        Me.Txt_Qty.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Qty.AutoSize = True
        Me.Txt_Qty.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Txt_Qty.ForeColor = System.Drawing.Color.Black
        Me.Txt_Qty.Location = New System.Drawing.Point(231, 0)
        Me.Txt_Qty.Name = "Txt_Qty"
        Me.Txt_Qty.Size = New System.Drawing.Size(23, 25)
        Me.Txt_Qty.TabIndex = 129
        Me.Txt_Qty.Text = "0"
        Me.Txt_Qty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(167, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 25)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "Qty"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rate.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_Rate.TabIndex = 127
        Me.Lbl_Rate.Text = "Rate"
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Rate.Location = New System.Drawing.Point(45, 3)
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.Size = New System.Drawing.Size(76, 22)
        Me.Txt_Rate.TabIndex = 4
        Me.Txt_Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_Locations
        '
        Me.Tlp_Locations.AutoSize = True
        Me.Tlp_Locations.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Locations.ColumnCount = 2
        Me.Tlp_Locations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tlp_Locations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Locations.Controls.Add(Me.Lbl_ToLocation, 0, 1)
        Me.Tlp_Locations.Controls.Add(Me.Lbl_FromLocation, 0, 0)
        Me.Tlp_Locations.Controls.Add(Me.SlcMultiCombo_FromLocation, 1, 0)
        Me.Tlp_Locations.Controls.Add(Me.SlcMultiCombo_ToLocation, 1, 1)
        Me.Tlp_Locations.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_Locations.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Locations.Name = "Tlp_Locations"
        Me.Tlp_Locations.RowCount = 2
        Me.Tlp_Locations.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Locations.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Locations.Size = New System.Drawing.Size(370, 52)
        Me.Tlp_Locations.TabIndex = 0
        '
        'Lbl_ToLocation
        '
        Me.Lbl_ToLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ToLocation.AutoSize = True
        Me.Lbl_ToLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ToLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ToLocation.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_ToLocation.Name = "Lbl_ToLocation"
        Me.Lbl_ToLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_ToLocation.TabIndex = 217
        Me.Lbl_ToLocation.Text = "Location"
        '
        'Lbl_FromLocation
        '
        Me.Lbl_FromLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FromLocation.AutoSize = True
        Me.Lbl_FromLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FromLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FromLocation.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_FromLocation.Name = "Lbl_FromLocation"
        Me.Lbl_FromLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_FromLocation.TabIndex = 216
        Me.Lbl_FromLocation.Text = "Location"
        '
        'SlcMultiCombo_FromLocation
        '
        Me.SlcMultiCombo_FromLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FromLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FromLocation.Location = New System.Drawing.Point(83, 3)
        Me.SlcMultiCombo_FromLocation.MyId = ""
        Me.SlcMultiCombo_FromLocation.MyText = ""
        Me.SlcMultiCombo_FromLocation.Name = "SlcMultiCombo_FromLocation"
        Me.SlcMultiCombo_FromLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_FromLocation.TabIndex = 4
        '
        'SlcMultiCombo_ToLocation
        '
        Me.SlcMultiCombo_ToLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ToLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ToLocation.Location = New System.Drawing.Point(83, 29)
        Me.SlcMultiCombo_ToLocation.MyId = ""
        Me.SlcMultiCombo_ToLocation.MyText = ""
        Me.SlcMultiCombo_ToLocation.Name = "SlcMultiCombo_ToLocation"
        Me.SlcMultiCombo_ToLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ToLocation.TabIndex = 5
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Locations)
        Me.FlowLayoutPanel1.Controls.Add(Me.TLP_Item)
        Me.FlowLayoutPanel1.Controls.Add(Me.TLP_QtyRate)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(9, 1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(460, 104)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'Frm_SaleTaxInvoiceAddEdit3_SizeColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(686, 353)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_SaveCancel)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Grd_Items_SizeColor)
        Me.Name = "Frm_SaleTaxInvoiceAddEdit3_SizeColor"
        Me.Text = "Frm_SaleTaxInvoiceAddEdit3_SizeColor"
        Me.Panel_SaveCancel.ResumeLayout(False)
        Me.TLP_Item.ResumeLayout(False)
        Me.TLP_Item.PerformLayout()
        CType(Me.Grd_Items_SizeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TLP_QtyRate.ResumeLayout(False)
        Me.TLP_QtyRate.PerformLayout()
        Me.Tlp_Locations.ResumeLayout(False)
        Me.Tlp_Locations.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel_SaveCancel As System.Windows.Forms.Panel
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_SaveNew As System.Windows.Forms.Button
    Friend WithEvents TLP_Item As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_item As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Grd_Items_SizeColor As System.Windows.Forms.DataGridView
    Friend WithEvents TLP_QtyRate As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents Txt_Rate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Qty As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.Label
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Tlp_Locations As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ToLocation As System.Windows.Forms.Label
    Friend WithEvents Lbl_FromLocation As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_FromLocation As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_ToLocation As slcMultiCombo.slcMultiCombo
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
