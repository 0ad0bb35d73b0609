<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ProcessingRiceLoadingAddEdit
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Location = New System.Windows.Forms.Label()
        Me.Txt_Item = New System.Windows.Forms.Label()
        Me.Txt_Crop = New System.Windows.Forms.Label()
        Me.Txt_Brand = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_NetWeightMnd = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_WeightPerBag = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.Txt_NetWeight = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_BardanaWeight = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_GrossWeight = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_LinkedWith = New slcMultiCombo.slcMultiCombo()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cmb_LinkWith = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lbl_Qty = New System.Windows.Forms.Label()
        Me.Txt_Bags = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_GP_No = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Vehicle = New System.Windows.Forms.TextBox()
        Me.Lbl_Transaction = New System.Windows.Forms.Label()
        Me.Lbl_HeadingOutput = New System.Windows.Forms.Label()
        Me.Grd_Output = New System.Windows.Forms.DataGridView()
        Me.Cmd_RefreshOutput = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_HeadingStock = New System.Windows.Forms.Label()
        Me.Grd_Stock = New System.Windows.Forms.DataGridView()
        Me.Cmd_RefreshStock = New System.Windows.Forms.Button()
        Me.Tlp1.SuspendLayout()
        CType(Me.Grd_Output, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Grd_Stock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(763, 677)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Cancel.TabIndex = 2
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(687, 677)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Ok.TabIndex = 1
        Me.Cmd_Ok.Text = "&Save"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 19)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "Bardana Wt. (Kg.)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp1
        '
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 299.0!))
        Me.Tlp1.Controls.Add(Me.Txt_Location, 1, 0)
        Me.Tlp1.Controls.Add(Me.Txt_Item, 1, 1)
        Me.Tlp1.Controls.Add(Me.Txt_Crop, 1, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Brand, 1, 3)
        Me.Tlp1.Controls.Add(Me.Label10, 0, 2)
        Me.Tlp1.Controls.Add(Me.Txt_NetWeightMnd, 1, 8)
        Me.Tlp1.Controls.Add(Me.Label9, 0, 8)
        Me.Tlp1.Controls.Add(Me.Txt_WeightPerBag, 1, 4)
        Me.Tlp1.Controls.Add(Me.Label12, 0, 4)
        Me.Tlp1.Controls.Add(Me.Lbl_Location, 0, 0)
        Me.Tlp1.Controls.Add(Me.Txt_NetWeight, 1, 7)
        Me.Tlp1.Controls.Add(Me.Label6, 0, 7)
        Me.Tlp1.Controls.Add(Me.Txt_BardanaWeight, 1, 6)
        Me.Tlp1.Controls.Add(Me.Label4, 0, 3)
        Me.Tlp1.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp1.Controls.Add(Me.Label2, 0, 6)
        Me.Tlp1.Controls.Add(Me.Lbl_Rate, 0, 5)
        Me.Tlp1.Controls.Add(Me.Txt_GrossWeight, 1, 5)
        Me.Tlp1.Location = New System.Drawing.Point(4, 412)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 10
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
        Me.Tlp1.Size = New System.Drawing.Size(415, 297)
        Me.Tlp1.TabIndex = 0
        '
        'Txt_Location
        '
        Me.Txt_Location.AutoSize = True
        Me.Txt_Location.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Location.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Location.Location = New System.Drawing.Point(133, 0)
        Me.Txt_Location.Name = "Txt_Location"
        Me.Txt_Location.Size = New System.Drawing.Size(61, 19)
        Me.Txt_Location.TabIndex = 1010
        Me.Txt_Location.Text = "Location"
        '
        'Txt_Item
        '
        Me.Txt_Item.AutoSize = True
        Me.Txt_Item.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Item.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Item.Location = New System.Drawing.Point(133, 32)
        Me.Txt_Item.Name = "Txt_Item"
        Me.Txt_Item.Size = New System.Drawing.Size(37, 19)
        Me.Txt_Item.TabIndex = 1010
        Me.Txt_Item.Text = "Item"
        '
        'Txt_Crop
        '
        Me.Txt_Crop.AutoSize = True
        Me.Txt_Crop.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Crop.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Crop.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Crop.Location = New System.Drawing.Point(133, 64)
        Me.Txt_Crop.Name = "Txt_Crop"
        Me.Txt_Crop.Size = New System.Drawing.Size(39, 19)
        Me.Txt_Crop.TabIndex = 1010
        Me.Txt_Crop.Text = "Crop"
        '
        'Txt_Brand
        '
        Me.Txt_Brand.AutoSize = True
        Me.Txt_Brand.BackColor = System.Drawing.Color.Transparent
        Me.Txt_Brand.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Brand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Brand.Location = New System.Drawing.Point(133, 96)
        Me.Txt_Brand.Name = "Txt_Brand"
        Me.Txt_Brand.Size = New System.Drawing.Size(45, 19)
        Me.Txt_Brand.TabIndex = 1010
        Me.Txt_Brand.Text = "Brand"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(3, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 19)
        Me.Label10.TabIndex = 190
        Me.Label10.Text = "Crop"
        '
        'Txt_NetWeightMnd
        '
        Me.Txt_NetWeightMnd.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NetWeightMnd.Location = New System.Drawing.Point(133, 259)
        Me.Txt_NetWeightMnd.Name = "Txt_NetWeightMnd"
        Me.Txt_NetWeightMnd.Size = New System.Drawing.Size(114, 25)
        Me.Txt_NetWeightMnd.TabIndex = 13
        Me.Txt_NetWeightMnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 262)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 19)
        Me.Label9.TabIndex = 179
        Me.Label9.Text = "Net Wt. (Mnd.)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_WeightPerBag
        '
        Me.Txt_WeightPerBag.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WeightPerBag.Location = New System.Drawing.Point(133, 131)
        Me.Txt_WeightPerBag.Name = "Txt_WeightPerBag"
        Me.Txt_WeightPerBag.Size = New System.Drawing.Size(114, 25)
        Me.Txt_WeightPerBag.TabIndex = 9
        Me.Txt_WeightPerBag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(3, 134)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 19)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "Wt. (Kg.) / Bag"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Location
        '
        Me.Lbl_Location.AutoSize = True
        Me.Lbl_Location.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Location.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Size = New System.Drawing.Size(61, 19)
        Me.Lbl_Location.TabIndex = 188
        Me.Lbl_Location.Text = "Location"
        '
        'Txt_NetWeight
        '
        Me.Txt_NetWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NetWeight.Location = New System.Drawing.Point(133, 227)
        Me.Txt_NetWeight.Name = "Txt_NetWeight"
        Me.Txt_NetWeight.Size = New System.Drawing.Size(114, 25)
        Me.Txt_NetWeight.TabIndex = 12
        Me.Txt_NetWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(3, 230)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 19)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Net Wt. (Kg.)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_BardanaWeight
        '
        Me.Txt_BardanaWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BardanaWeight.Location = New System.Drawing.Point(133, 195)
        Me.Txt_BardanaWeight.Name = "Txt_BardanaWeight"
        Me.Txt_BardanaWeight.Size = New System.Drawing.Size(114, 25)
        Me.Txt_BardanaWeight.TabIndex = 11
        Me.Txt_BardanaWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 19)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "Brand"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 19)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Item"
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Rate.AutoSize = True
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rate.Location = New System.Drawing.Point(3, 166)
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Size = New System.Drawing.Size(100, 19)
        Me.Lbl_Rate.TabIndex = 116
        Me.Lbl_Rate.Text = "Gross Wt. (Kg.)"
        Me.Lbl_Rate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_GrossWeight
        '
        Me.Txt_GrossWeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GrossWeight.Location = New System.Drawing.Point(133, 163)
        Me.Txt_GrossWeight.Name = "Txt_GrossWeight"
        Me.Txt_GrossWeight.Size = New System.Drawing.Size(114, 25)
        Me.Txt_GrossWeight.TabIndex = 10
        Me.Txt_GrossWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SlcMultiCombo_LinkedWith
        '
        Me.SlcMultiCombo_LinkedWith.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LinkedWith.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LinkedWith.Location = New System.Drawing.Point(133, 36)
        Me.SlcMultiCombo_LinkedWith.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_LinkedWith.MyId = ""
        Me.SlcMultiCombo_LinkedWith.MyText = ""
        Me.SlcMultiCombo_LinkedWith.Name = "SlcMultiCombo_LinkedWith"
        Me.SlcMultiCombo_LinkedWith.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_LinkedWith.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 32)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "Linked with Trans #"
        '
        'Cmb_LinkWith
        '
        Me.Cmb_LinkWith.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LinkWith.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LinkWith.FormattingEnabled = True
        Me.Cmb_LinkWith.Location = New System.Drawing.Point(133, 3)
        Me.Cmb_LinkWith.Name = "Cmb_LinkWith"
        Me.Cmb_LinkWith.Size = New System.Drawing.Size(275, 25)
        Me.Cmb_LinkWith.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 32)
        Me.Label7.TabIndex = 190
        Me.Label7.Text = "Linked with Trans Type"
        '
        'Lbl_Qty
        '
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
        '
        'Txt_Bags
        '
        Me.Txt_Bags.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Bags.Location = New System.Drawing.Point(133, 131)
        Me.Txt_Bags.Name = "Txt_Bags"
        Me.Txt_Bags.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Bags.TabIndex = 8
        Me.Txt_Bags.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 19)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "G.P. No."
        '
        'Txt_GP_No
        '
        Me.Txt_GP_No.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GP_No.Location = New System.Drawing.Point(133, 67)
        Me.Txt_GP_No.Name = "Txt_GP_No"
        Me.Txt_GP_No.Size = New System.Drawing.Size(114, 25)
        Me.Txt_GP_No.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 19)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "Vehicle"
        '
        'Txt_Vehicle
        '
        Me.Txt_Vehicle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Vehicle.Location = New System.Drawing.Point(133, 99)
        Me.Txt_Vehicle.Name = "Txt_Vehicle"
        Me.Txt_Vehicle.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Vehicle.TabIndex = 3
        '
        'Lbl_Transaction
        '
        Me.Lbl_Transaction.BackColor = System.Drawing.Color.Coral
        Me.Lbl_Transaction.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Transaction.ForeColor = System.Drawing.Color.White
        Me.Lbl_Transaction.Location = New System.Drawing.Point(3, 385)
        Me.Lbl_Transaction.Name = "Lbl_Transaction"
        Me.Lbl_Transaction.Size = New System.Drawing.Size(837, 24)
        Me.Lbl_Transaction.TabIndex = 1008
        Me.Lbl_Transaction.Text = "Loading :-"
        Me.Lbl_Transaction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_HeadingOutput
        '
        Me.Lbl_HeadingOutput.BackColor = System.Drawing.Color.DodgerBlue
        Me.Lbl_HeadingOutput.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingOutput.ForeColor = System.Drawing.Color.White
        Me.Lbl_HeadingOutput.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_HeadingOutput.Name = "Lbl_HeadingOutput"
        Me.Lbl_HeadingOutput.Size = New System.Drawing.Size(841, 24)
        Me.Lbl_HeadingOutput.TabIndex = 1007
        Me.Lbl_HeadingOutput.Text = "Output :-"
        Me.Lbl_HeadingOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_Output
        '
        Me.Grd_Output.AllowUserToAddRows = False
        Me.Grd_Output.AllowUserToDeleteRows = False
        Me.Grd_Output.AllowUserToResizeColumns = False
        Me.Grd_Output.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Output.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Output.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Output.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Output.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Output.GridColor = System.Drawing.Color.White
        Me.Grd_Output.Location = New System.Drawing.Point(4, 31)
        Me.Grd_Output.MultiSelect = False
        Me.Grd_Output.Name = "Grd_Output"
        Me.Grd_Output.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Output.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Output.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Output.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Output.ShowCellErrors = False
        Me.Grd_Output.ShowEditingIcon = False
        Me.Grd_Output.ShowRowErrors = False
        Me.Grd_Output.Size = New System.Drawing.Size(834, 128)
        Me.Grd_Output.TabIndex = 1006
        Me.Grd_Output.TabStop = False
        '
        'Cmd_RefreshOutput
        '
        Me.Cmd_RefreshOutput.AutoSize = True
        Me.Cmd_RefreshOutput.BackColor = System.Drawing.Color.DodgerBlue
        Me.Cmd_RefreshOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RefreshOutput.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_RefreshOutput.ForeColor = System.Drawing.Color.White
        Me.Cmd_RefreshOutput.Location = New System.Drawing.Point(689, 160)
        Me.Cmd_RefreshOutput.Name = "Cmd_RefreshOutput"
        Me.Cmd_RefreshOutput.Size = New System.Drawing.Size(149, 31)
        Me.Cmd_RefreshOutput.TabIndex = 1005
        Me.Cmd_RefreshOutput.Text = "&Refresh Output"
        Me.Cmd_RefreshOutput.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 299.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_LinkWith, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_LinkedWith, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_GP_No, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Vehicle, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Bags, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Qty, 0, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(425, 415)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(415, 168)
        Me.TableLayoutPanel1.TabIndex = 1009
        '
        'Lbl_HeadingStock
        '
        Me.Lbl_HeadingStock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingStock.BackColor = System.Drawing.Color.Gold
        Me.Lbl_HeadingStock.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingStock.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_HeadingStock.Location = New System.Drawing.Point(0, 196)
        Me.Lbl_HeadingStock.Name = "Lbl_HeadingStock"
        Me.Lbl_HeadingStock.Size = New System.Drawing.Size(838, 24)
        Me.Lbl_HeadingStock.TabIndex = 1012
        Me.Lbl_HeadingStock.Text = "Available Stock :-"
        Me.Lbl_HeadingStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_Stock
        '
        Me.Grd_Stock.AllowUserToAddRows = False
        Me.Grd_Stock.AllowUserToDeleteRows = False
        Me.Grd_Stock.AllowUserToResizeColumns = False
        Me.Grd_Stock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Stock.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Stock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Stock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Stock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Stock.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Stock.GridColor = System.Drawing.Color.White
        Me.Grd_Stock.Location = New System.Drawing.Point(1, 223)
        Me.Grd_Stock.MultiSelect = False
        Me.Grd_Stock.Name = "Grd_Stock"
        Me.Grd_Stock.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Stock.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Stock.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Stock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Stock.ShowCellErrors = False
        Me.Grd_Stock.ShowEditingIcon = False
        Me.Grd_Stock.ShowRowErrors = False
        Me.Grd_Stock.Size = New System.Drawing.Size(837, 126)
        Me.Grd_Stock.TabIndex = 1011
        Me.Grd_Stock.TabStop = False
        '
        'Cmd_RefreshStock
        '
        Me.Cmd_RefreshStock.AutoSize = True
        Me.Cmd_RefreshStock.BackColor = System.Drawing.Color.Gold
        Me.Cmd_RefreshStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RefreshStock.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_RefreshStock.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_RefreshStock.Location = New System.Drawing.Point(677, 351)
        Me.Cmd_RefreshStock.Name = "Cmd_RefreshStock"
        Me.Cmd_RefreshStock.Size = New System.Drawing.Size(161, 31)
        Me.Cmd_RefreshStock.TabIndex = 1010
        Me.Cmd_RefreshStock.Text = "Re&fresh Available Stock"
        Me.Cmd_RefreshStock.UseVisualStyleBackColor = False
        '
        'Frm_ProcessingRiceLoadingAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(844, 712)
        Me.Controls.Add(Me.Lbl_HeadingStock)
        Me.Controls.Add(Me.Grd_Stock)
        Me.Controls.Add(Me.Cmd_RefreshStock)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Lbl_Transaction)
        Me.Controls.Add(Me.Lbl_HeadingOutput)
        Me.Controls.Add(Me.Grd_Output)
        Me.Controls.Add(Me.Cmd_RefreshOutput)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Tlp1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ProcessingRiceLoadingAddEdit"
        Me.Text = "Items Add/Edit"
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        CType(Me.Grd_Output, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.Grd_Stock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Txt_GrossWeight As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents Txt_Bags As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents Lbl_Location As System.Windows.Forms.Label
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_BardanaWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Vehicle As System.Windows.Forms.TextBox
    Friend WithEvents Txt_GP_No As System.Windows.Forms.TextBox
    Friend WithEvents Txt_NetWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cmb_LinkWith As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LinkedWith As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_WeightPerBag As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_NetWeightMnd As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Transaction As System.Windows.Forms.Label
    Friend WithEvents Lbl_HeadingOutput As System.Windows.Forms.Label
    Friend WithEvents Grd_Output As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_RefreshOutput As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Location As System.Windows.Forms.Label
    Friend WithEvents Txt_Item As System.Windows.Forms.Label
    Friend WithEvents Txt_Crop As System.Windows.Forms.Label
    Friend WithEvents Txt_Brand As System.Windows.Forms.Label
    Friend WithEvents Lbl_HeadingStock As System.Windows.Forms.Label
    Friend WithEvents Grd_Stock As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_RefreshStock As System.Windows.Forms.Button
End Class
