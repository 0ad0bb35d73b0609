<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ProcessingRiceInput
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_Show = New System.Windows.Forms.Button()
        Me.Txt_NetWeightMnd = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_WeightPerBag = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.Txt_NetWeight = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_BardanaWeight = New System.Windows.Forms.TextBox()
        Me.Lbl_Item = New System.Windows.Forms.Label()
        Me.Lbl_Qty = New System.Windows.Forms.Label()
        Me.Txt_Bags = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_GrossWeight = New System.Windows.Forms.TextBox()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Crop = New System.Windows.Forms.Label()
        Me.Lbl_Crop = New System.Windows.Forms.Label()
        Me.Txt_Brand = New System.Windows.Forms.Label()
        Me.Lbl_Brands = New System.Windows.Forms.Label()
        Me.Txt_Item = New System.Windows.Forms.Label()
        Me.Txt_Location = New System.Windows.Forms.Label()
        Me.Grd_Stock = New System.Windows.Forms.DataGridView()
        Me.Lbl_HeadingInput = New System.Windows.Forms.Label()
        Me.Lbl_Transaction = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_MillingRatePerBag = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_MillingAmount = New System.Windows.Forms.TextBox()
        Me.Tlp1.SuspendLayout()
        CType(Me.Grd_Stock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Cmd_Show
        Me.Cmd_Show.AutoSize = True
        Me.Cmd_Show.BackColor = System.Drawing.Color.Gold
        Me.Cmd_Show.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Show.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Show.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_Show.Location = New System.Drawing.Point(705, 227)
        Me.Cmd_Show.Name = "Cmd_Show"
        Me.Cmd_Show.Size = New System.Drawing.Size(94, 31)
        Me.Cmd_Show.TabIndex = 6
        Me.Cmd_Show.Text = "Sho&w"
        Me.Cmd_Show.UseVisualStyleBackColor = False
        'Txt_NetWeightMnd
        Me.Txt_NetWeightMnd.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NetWeightMnd.Location = New System.Drawing.Point(133, 291)
        Me.Txt_NetWeightMnd.Name = "Txt_NetWeightMnd"
        Me.Txt_NetWeightMnd.Size = New System.Drawing.Size(114, 25)
        Me.Txt_NetWeightMnd.TabIndex = 13
        Me.Txt_NetWeightMnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label9
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 294)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 19)
        Me.Label9.TabIndex = 179
        Me.Label9.Text = "Net Wt. (Mnd.)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_WeightPerBag
        Me.Txt_WeightPerBag.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WeightPerBag.Location = New System.Drawing.Point(133, 163)
        Me.Txt_WeightPerBag.Name = "Txt_WeightPerBag"
        Me.Txt_WeightPerBag.Size = New System.Drawing.Size(114, 25)
        Me.Txt_WeightPerBag.TabIndex = 9
        Me.Txt_WeightPerBag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label12
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(3, 166)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 19)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "Wt. (Kg.) / Bag"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_Location
        Me.Lbl_Location.AutoSize = True
        Me.Lbl_Location.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Location.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Size = New System.Drawing.Size(61, 19)
        Me.Lbl_Location.TabIndex = 188
        Me.Lbl_Location.Text = "Location"
        'Txt_NetWeight
        Me.Txt_NetWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NetWeight.Location = New System.Drawing.Point(133, 259)
        Me.Txt_NetWeight.Name = "Txt_NetWeight"
        Me.Txt_NetWeight.Size = New System.Drawing.Size(114, 25)
        Me.Txt_NetWeight.TabIndex = 12
        Me.Txt_NetWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label6
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(3, 262)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 19)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Net Wt. (Kg.)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_BardanaWeight
        Me.Txt_BardanaWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BardanaWeight.Location = New System.Drawing.Point(133, 227)
        Me.Txt_BardanaWeight.Name = "Txt_BardanaWeight"
        Me.Txt_BardanaWeight.Size = New System.Drawing.Size(114, 25)
        Me.Txt_BardanaWeight.TabIndex = 11
        Me.Txt_BardanaWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Lbl_Item
        Me.Lbl_Item.AutoSize = True
        Me.Lbl_Item.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Item.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Item.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Item.Name = "Lbl_Item"
        Me.Lbl_Item.Size = New System.Drawing.Size(37, 19)
        Me.Lbl_Item.TabIndex = 189
        Me.Lbl_Item.Text = "Item"
        'Lbl_Qty
        Me.Lbl_Qty.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Qty.AutoSize = True
        Me.Lbl_Qty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Qty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Qty.Location = New System.Drawing.Point(3, 134)
        Me.Lbl_Qty.Name = "Lbl_Qty"
        Me.Lbl_Qty.Size = New System.Drawing.Size(38, 19)
        Me.Lbl_Qty.TabIndex = 114
        Me.Lbl_Qty.Text = "Bags"
        Me.Lbl_Qty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_Bags
        Me.Txt_Bags.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Bags.Location = New System.Drawing.Point(133, 131)
        Me.Txt_Bags.Name = "Txt_Bags"
        Me.Txt_Bags.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Bags.TabIndex = 8
        Me.Txt_Bags.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label2
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 230)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 19)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "Bardana Wt. (Kg.)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_Rate
        Me.Lbl_Rate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rate.Location = New System.Drawing.Point(3, 198)
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Size = New System.Drawing.Size(100, 19)
        Me.Lbl_Rate.TabIndex = 116
        Me.Lbl_Rate.Text = "Gross Wt. (Kg.)"
        Me.Lbl_Rate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_GrossWeight
        Me.Txt_GrossWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GrossWeight.Location = New System.Drawing.Point(133, 195)
        Me.Txt_GrossWeight.Name = "Txt_GrossWeight"
        Me.Txt_GrossWeight.Size = New System.Drawing.Size(114, 25)
        Me.Txt_GrossWeight.TabIndex = 10
        Me.Txt_GrossWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Cmd_Cancel
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(710, 662)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(89, 31)
        Me.Cmd_Cancel.TabIndex = 10
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        'Cmd_Ok
        Me.Cmd_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(621, 662)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(89, 31)
        Me.Cmd_Ok.TabIndex = 9
        Me.Cmd_Ok.Text = "&Save"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        'Tlp1
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 299.0!))
        Me.Tlp1.Controls.Add(Me.Txt_Crop, 1, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_Crop, 0, 3)
        Me.Tlp1.Controls.Add(Me.Txt_Brand, 1, 2)
        Me.Tlp1.Controls.Add(Me.Lbl_Brands, 0, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Item, 1, 1)
        Me.Tlp1.Controls.Add(Me.Txt_NetWeightMnd, 1, 9)
        Me.Tlp1.Controls.Add(Me.Label9, 0, 9)
        Me.Tlp1.Controls.Add(Me.Txt_WeightPerBag, 1, 5)
        Me.Tlp1.Controls.Add(Me.Label12, 0, 5)
        Me.Tlp1.Controls.Add(Me.Lbl_Location, 0, 0)
        Me.Tlp1.Controls.Add(Me.Txt_NetWeight, 1, 8)
        Me.Tlp1.Controls.Add(Me.Label6, 0, 8)
        Me.Tlp1.Controls.Add(Me.Txt_BardanaWeight, 1, 7)
        Me.Tlp1.Controls.Add(Me.Lbl_Item, 0, 1)
        Me.Tlp1.Controls.Add(Me.Lbl_Qty, 0, 4)
        Me.Tlp1.Controls.Add(Me.Txt_Bags, 1, 4)
        Me.Tlp1.Controls.Add(Me.Label2, 0, 7)
        Me.Tlp1.Controls.Add(Me.Lbl_Rate, 0, 6)
        Me.Tlp1.Controls.Add(Me.Txt_GrossWeight, 1, 6)
        Me.Tlp1.Controls.Add(Me.Txt_Location, 1, 0)
        Me.Tlp1.Controls.Add(Me.Label5, 0, 10)
        Me.Tlp1.Controls.Add(Me.Txt_MillingRatePerBag, 1, 10)
        Me.Tlp1.Controls.Add(Me.Label7, 0, 11)
        Me.Tlp1.Controls.Add(Me.Txt_MillingAmount, 1, 11)
        Me.Tlp1.Location = New System.Drawing.Point(5, 299)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 13
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.Size = New System.Drawing.Size(415, 401)
        Me.Tlp1.TabIndex = 8
        'Txt_Crop
        Me.Txt_Crop.AutoSize = True
        Me.Txt_Crop.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Crop.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Crop.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Crop.Location = New System.Drawing.Point(133, 96)
        Me.Txt_Crop.Name = "Txt_Crop"
        Me.Txt_Crop.Size = New System.Drawing.Size(37, 19)
        Me.Txt_Crop.TabIndex = 1005
        Me.Txt_Crop.Text = "Item"
        'Lbl_Crop
        Me.Lbl_Crop.AutoSize = True
        Me.Lbl_Crop.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Crop.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Crop.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Crop.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_Crop.Name = "Lbl_Crop"
        Me.Lbl_Crop.Size = New System.Drawing.Size(39, 19)
        Me.Lbl_Crop.TabIndex = 1005
        Me.Lbl_Crop.Text = "Crop"
        'Txt_Brand
        Me.Txt_Brand.AutoSize = True
        Me.Txt_Brand.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Brand.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Brand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Brand.Location = New System.Drawing.Point(133, 64)
        Me.Txt_Brand.Name = "Txt_Brand"
        Me.Txt_Brand.Size = New System.Drawing.Size(37, 19)
        Me.Txt_Brand.TabIndex = 1005
        Me.Txt_Brand.Text = "Item"
        'Lbl_Brands
        Me.Lbl_Brands.AutoSize = True
        Me.Lbl_Brands.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Brands.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Brands.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Brands.Location = New System.Drawing.Point(3, 64)
        Me.Lbl_Brands.Name = "Lbl_Brands"
        Me.Lbl_Brands.Size = New System.Drawing.Size(45, 19)
        Me.Lbl_Brands.TabIndex = 1005
        Me.Lbl_Brands.Text = "Brand"
        'Txt_Item
        Me.Txt_Item.AutoSize = True
        Me.Txt_Item.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Item.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Item.Location = New System.Drawing.Point(133, 32)
        Me.Txt_Item.Name = "Txt_Item"
        Me.Txt_Item.Size = New System.Drawing.Size(37, 19)
        Me.Txt_Item.TabIndex = 1005
        Me.Txt_Item.Text = "Item"
        'Txt_Location
        Me.Txt_Location.AutoSize = True
        Me.Txt_Location.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Location.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Location.Location = New System.Drawing.Point(133, 0)
        Me.Txt_Location.Name = "Txt_Location"
        Me.Txt_Location.Size = New System.Drawing.Size(61, 19)
        Me.Txt_Location.TabIndex = 192
        Me.Txt_Location.Text = "Location"
        'Grd_Stock
        Me.Grd_Stock.AllowUserToAddRows = False
        Me.Grd_Stock.AllowUserToDeleteRows = False
        Me.Grd_Stock.AllowUserToResizeColumns = False
        Me.Grd_Stock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Stock.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Stock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Stock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Stock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Stock.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Stock.GridColor = System.Drawing.Color.White
        Me.Grd_Stock.Location = New System.Drawing.Point(5, 27)
        Me.Grd_Stock.MultiSelect = False
        Me.Grd_Stock.Name = "Grd_Stock"
        Me.Grd_Stock.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Stock.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Stock.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Stock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Stock.ShowCellErrors = False
        Me.Grd_Stock.ShowEditingIcon = False
        Me.Grd_Stock.ShowRowErrors = False
        Me.Grd_Stock.Size = New System.Drawing.Size(794, 193)
        Me.Grd_Stock.TabIndex = 11
        Me.Grd_Stock.TabStop = False
        'Lbl_HeadingInput
        Me.Lbl_HeadingInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingInput.BackColor = System.Drawing.Color.Gold
        Me.Lbl_HeadingInput.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingInput.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_HeadingInput.Location = New System.Drawing.Point(4, 0)
        Me.Lbl_HeadingInput.Name = "Lbl_HeadingInput"
        Me.Lbl_HeadingInput.Size = New System.Drawing.Size(795, 24)
        Me.Lbl_HeadingInput.TabIndex = 1003
        Me.Lbl_HeadingInput.Text = "Available Stock :-"
        Me.Lbl_HeadingInput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_Transaction
        Me.Lbl_Transaction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Transaction.BackColor = System.Drawing.Color.ForestGreen
        Me.Lbl_Transaction.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Transaction.ForeColor = System.Drawing.Color.White
        Me.Lbl_Transaction.Location = New System.Drawing.Point(4, 269)
        Me.Lbl_Transaction.Name = "Lbl_Transaction"
        Me.Lbl_Transaction.Size = New System.Drawing.Size(795, 24)
        Me.Lbl_Transaction.TabIndex = 1004
        Me.Lbl_Transaction.Text = "Input :-"
        Me.Lbl_Transaction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label5
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 326)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 19)
        Me.Label5.TabIndex = 1006
        Me.Label5.Text = "Milling Rate / Bag"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_MillingRatePerBag
        Me.Txt_MillingRatePerBag.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_MillingRatePerBag.Location = New System.Drawing.Point(133, 323)
        Me.Txt_MillingRatePerBag.Name = "Txt_MillingRatePerBag"
        Me.Txt_MillingRatePerBag.Size = New System.Drawing.Size(114, 25)
        Me.Txt_MillingRatePerBag.TabIndex = 1007
        Me.Txt_MillingRatePerBag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label7
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 358)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 19)
        Me.Label7.TabIndex = 1008
        Me.Label7.Text = "Milling Amount"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_MillingAmount
        Me.Txt_MillingAmount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_MillingAmount.Location = New System.Drawing.Point(133, 355)
        Me.Txt_MillingAmount.Name = "Txt_MillingAmount"
        Me.Txt_MillingAmount.Size = New System.Drawing.Size(114, 25)
        Me.Txt_MillingAmount.TabIndex = 1009
        Me.Txt_MillingAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Frm_ProcessingRiceInput
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(803, 702)
        Me.Controls.Add(Me.Lbl_Transaction)
        Me.Controls.Add(Me.Lbl_HeadingInput)
        Me.Controls.Add(Me.Grd_Stock)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Tlp1)
        Me.Controls.Add(Me.Cmd_Show)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ProcessingRiceInput"
        Me.Text = "Frm_ProcessingRiceInput"
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        CType(Me.Grd_Stock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_Show As System.Windows.Forms.Button
    Friend WithEvents Txt_NetWeightMnd As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_WeightPerBag As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Location As System.Windows.Forms.Label
    Friend WithEvents Txt_NetWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_BardanaWeight As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Item As System.Windows.Forms.Label
    Friend WithEvents Lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents Txt_Bags As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents Txt_GrossWeight As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Grd_Stock As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_HeadingInput As System.Windows.Forms.Label
    Friend WithEvents Lbl_Transaction As System.Windows.Forms.Label
    Friend WithEvents Txt_Item As System.Windows.Forms.Label
    Friend WithEvents Txt_Location As System.Windows.Forms.Label
    Friend WithEvents Txt_Crop As System.Windows.Forms.Label
    Friend WithEvents Lbl_Crop As System.Windows.Forms.Label
    Friend WithEvents Txt_Brand As System.Windows.Forms.Label
    Friend WithEvents Lbl_Brands As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_MillingRatePerBag As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_MillingAmount As System.Windows.Forms.TextBox
End Class
