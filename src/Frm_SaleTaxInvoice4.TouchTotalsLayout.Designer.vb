Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice4))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Tb_DeleteD_Touch.Image = CType(resources.GetObject("Tb_DeleteD_Touch.Image"), System.Drawing.Image)
        Tb_DeleteD_Touch.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_DeleteD_Touch.Name = "Tb_DeleteD_Touch"
        Tb_DeleteD_Touch.Size = New System.Drawing.Size(44, 22)
        Tb_DeleteD_Touch.Text = "Delete"
        '
        'ULabelX1_Touch
        '
        Me.ULabelX1_Touch.BorderColor = System.Drawing.Color.White
        Me.ULabelX1_Touch.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1_Touch.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.Dash_Dot_Dot
        Me.ULabelX1_Touch.BorderWidth = 1.0!
        Me.ULabelX1_Touch.Image = Nothing
        Me.ULabelX1_Touch.Location = New System.Drawing.Point(445, 5)
        Me.ULabelX1_Touch.Name = "ULabelX1_Touch"
        Me.ULabelX1_Touch.Size = New System.Drawing.Size(56, 23)
        Me.ULabelX1_Touch.Text = "uLabelX2"
        Me.ULabelX1_Touch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel18.AutoSize = True
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.Lbl_TouchAmountTendered, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Txt_TouchAmountTendered, 1, 0)
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(216, 509)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(300, 30)
        Me.TableLayoutPanel18.TabIndex = 20
        '
        'Lbl_TouchAmountTendered
        '
        Me.Lbl_TouchAmountTendered.AutoSize = True
        Me.Lbl_TouchAmountTendered.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_TouchAmountTendered.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchAmountTendered.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchAmountTendered.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TouchAmountTendered.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchAmountTendered.Name = "Lbl_TouchAmountTendered"
        Me.Lbl_TouchAmountTendered.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_TouchAmountTendered.TabIndex = 5018
        Me.Lbl_TouchAmountTendered.Text = "Amount tendered"
        '
        'Txt_TouchAmountTendered
        '
        Me.Txt_TouchAmountTendered.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchAmountTendered.Location = New System.Drawing.Point(163, 3)
        Me.Txt_TouchAmountTendered.MaxLength = 249
        Me.Txt_TouchAmountTendered.Name = "Txt_TouchAmountTendered"
        Me.Txt_TouchAmountTendered.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchAmountTendered.TabIndex = 12
        Me.Txt_TouchAmountTendered.Text = "0.00"
        Me.Txt_TouchAmountTendered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel19.AutoSize = True
        Me.TableLayoutPanel19.ColumnCount = 2
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.Lbl_TouchChangeReturn, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Txt_TouchChangeReturn, 1, 0)
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(216, 539)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(300, 25)
        Me.TableLayoutPanel19.TabIndex = 21
        '
        'Lbl_TouchChangeReturn
        '
        Me.Lbl_TouchChangeReturn.AutoSize = True
        Me.Lbl_TouchChangeReturn.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_TouchChangeReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchChangeReturn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchChangeReturn.ForeColor = System.Drawing.Color.White
        Me.Lbl_TouchChangeReturn.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchChangeReturn.Name = "Lbl_TouchChangeReturn"
        Me.Lbl_TouchChangeReturn.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TouchChangeReturn.TabIndex = 5021
        Me.Lbl_TouchChangeReturn.Text = "Change Return"
        '
        'Txt_TouchChangeReturn
        '
        Me.Txt_TouchChangeReturn.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_TouchChangeReturn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchChangeReturn.ForeColor = System.Drawing.Color.White
        Me.Txt_TouchChangeReturn.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TouchChangeReturn.Name = "Txt_TouchChangeReturn"
        Me.Txt_TouchChangeReturn.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchChangeReturn.TabIndex = 5022
        Me.Txt_TouchChangeReturn.Text = "0.00"
        Me.Txt_TouchChangeReturn.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel15.AutoSize = True
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.Lbl_TouchSpecialDiscount, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_TouchSpecialDiscount, 1, 0)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(216, 454)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(300, 30)
        Me.TableLayoutPanel15.TabIndex = 16
        '
        'Lbl_TouchSpecialDiscount
        '
        Me.Lbl_TouchSpecialDiscount.AutoSize = True
        Me.Lbl_TouchSpecialDiscount.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_TouchSpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchSpecialDiscount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchSpecialDiscount.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TouchSpecialDiscount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchSpecialDiscount.Name = "Lbl_TouchSpecialDiscount"
        Me.Lbl_TouchSpecialDiscount.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_TouchSpecialDiscount.TabIndex = 197
        Me.Lbl_TouchSpecialDiscount.Text = "Special Discount"
        '
        'Txt_TouchSpecialDiscount
        '
        Me.Txt_TouchSpecialDiscount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchSpecialDiscount.Location = New System.Drawing.Point(163, 3)
        Me.Txt_TouchSpecialDiscount.MaxLength = 249
        Me.Txt_TouchSpecialDiscount.Name = "Txt_TouchSpecialDiscount"
        Me.Txt_TouchSpecialDiscount.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchSpecialDiscount.TabIndex = 0
        Me.Txt_TouchSpecialDiscount.Text = "0.00"
        Me.Txt_TouchSpecialDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel16.AutoSize = True
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.Lbl_TouchTotalAfterDisc, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Txt_TouchTotalAfterDisc, 1, 0)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(216, 484)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(300, 25)
        Me.TableLayoutPanel16.TabIndex = 17
        '
        'Lbl_TouchTotalAfterDisc
        '
        Me.Lbl_TouchTotalAfterDisc.AutoSize = True
        Me.Lbl_TouchTotalAfterDisc.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_TouchTotalAfterDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchTotalAfterDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchTotalAfterDisc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TouchTotalAfterDisc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchTotalAfterDisc.Name = "Lbl_TouchTotalAfterDisc"
        Me.Lbl_TouchTotalAfterDisc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TouchTotalAfterDisc.TabIndex = 199
        Me.Lbl_TouchTotalAfterDisc.Text = "TOTAL"
        '
        'Txt_TouchTotalAfterDisc
        '
        Me.Txt_TouchTotalAfterDisc.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_TouchTotalAfterDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchTotalAfterDisc.ForeColor = System.Drawing.Color.White
        Me.Txt_TouchTotalAfterDisc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TouchTotalAfterDisc.Name = "Txt_TouchTotalAfterDisc"
        Me.Txt_TouchTotalAfterDisc.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchTotalAfterDisc.TabIndex = 200
        Me.Txt_TouchTotalAfterDisc.Text = "0.00"
        Me.Txt_TouchTotalAfterDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.AutoSize = True
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.Lbl_TouchTotalB4Disc, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_TouchTotalB4Disc, 1, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(216, 429)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(300, 25)
        Me.TableLayoutPanel14.TabIndex = 12
        '
        'Lbl_TouchTotalB4Disc
        '
        Me.Lbl_TouchTotalB4Disc.AutoSize = True
        Me.Lbl_TouchTotalB4Disc.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_TouchTotalB4Disc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchTotalB4Disc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchTotalB4Disc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TouchTotalB4Disc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchTotalB4Disc.Name = "Lbl_TouchTotalB4Disc"
        Me.Lbl_TouchTotalB4Disc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TouchTotalB4Disc.TabIndex = 189
        Me.Lbl_TouchTotalB4Disc.Text = "Sub. Total "
        '
        'Txt_TouchTotalB4Disc
        '
        Me.Txt_TouchTotalB4Disc.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_TouchTotalB4Disc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchTotalB4Disc.ForeColor = System.Drawing.Color.White
        Me.Txt_TouchTotalB4Disc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TouchTotalB4Disc.Name = "Txt_TouchTotalB4Disc"
        Me.Txt_TouchTotalB4Disc.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchTotalB4Disc.TabIndex = 190
        Me.Txt_TouchTotalB4Disc.Text = "0.00"
        Me.Txt_TouchTotalB4Disc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_DatedSaletax_Touch
        '
        Me.Tlp_DatedSaletax_Touch.AutoSize = True
        Me.Tlp_DatedSaletax_Touch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DatedSaletax_Touch.ColumnCount = 2
        Me.Tlp_DatedSaletax_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_DatedSaletax_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.Tlp_DatedSaletax_Touch.Controls.Add(Me.Dt_SaleTax_Touch, 1, 0)
        Me.Tlp_DatedSaletax_Touch.Controls.Add(Me.Lbl_DtSaleTax_Touch, 0, 0)
        Me.Tlp_DatedSaletax_Touch.Location = New System.Drawing.Point(173, 3)
        Me.Tlp_DatedSaletax_Touch.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DatedSaletax_Touch.Name = "Tlp_DatedSaletax_Touch"
        Me.Tlp_DatedSaletax_Touch.RowCount = 1
        Me.Tlp_DatedSaletax_Touch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DatedSaletax_Touch.Size = New System.Drawing.Size(255, 26)
        Me.Tlp_DatedSaletax_Touch.TabIndex = 0
        '
        'Dt_SaleTax_Touch
        '
        Me.Dt_SaleTax_Touch.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_SaleTax_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_SaleTax_Touch.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_SaleTax_Touch.Location = New System.Drawing.Point(73, 3)
        Me.Dt_SaleTax_Touch.Name = "Dt_SaleTax_Touch"
        Me.Dt_SaleTax_Touch.Size = New System.Drawing.Size(177, 22)
        Me.Dt_SaleTax_Touch.TabIndex = 0
        '
        'Lbl_DtSaleTax_Touch
        '
        Me.Lbl_DtSaleTax_Touch.AutoSize = True
        Me.Lbl_DtSaleTax_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DtSaleTax_Touch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DtSaleTax_Touch.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DtSaleTax_Touch.Name = "Lbl_DtSaleTax_Touch"
        Me.Lbl_DtSaleTax_Touch.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_DtSaleTax_Touch.TabIndex = 164
        Me.Lbl_DtSaleTax_Touch.Text = "Date"
        '
        'Tlp_DisplayId_Touch
        '
        Me.Tlp_DisplayId_Touch.AutoSize = True
        Me.Tlp_DisplayId_Touch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DisplayId_Touch.ColumnCount = 2
        Me.Tlp_DisplayId_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_DisplayId_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_DisplayId_Touch.Controls.Add(Me.Txt_DisplayId_Touch, 1, 0)
        Me.Tlp_DisplayId_Touch.Controls.Add(Me.Lbl_DisplayId_Touch, 0, 0)
        Me.Tlp_DisplayId_Touch.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_DisplayId_Touch.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DisplayId_Touch.Name = "Tlp_DisplayId_Touch"
        Me.Tlp_DisplayId_Touch.RowCount = 1
        Me.Tlp_DisplayId_Touch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DisplayId_Touch.Size = New System.Drawing.Size(170, 26)
        Me.Tlp_DisplayId_Touch.TabIndex = 0
        '
        'Txt_DisplayId_Touch
        '
        Me.Txt_DisplayId_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId_Touch.Location = New System.Drawing.Point(73, 3)
        Me.Txt_DisplayId_Touch.MaxLength = 249
        Me.Txt_DisplayId_Touch.Name = "Txt_DisplayId_Touch"
        Me.Txt_DisplayId_Touch.Size = New System.Drawing.Size(94, 22)
        Me.Txt_DisplayId_Touch.TabIndex = 0
        '
        'Lbl_DisplayId_Touch
        '
        Me.Lbl_DisplayId_Touch.AutoSize = True
        Me.Lbl_DisplayId_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId_Touch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId_Touch.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId_Touch.Name = "Lbl_DisplayId_Touch"
        Me.Lbl_DisplayId_Touch.Size = New System.Drawing.Size(44, 13)
        Me.Lbl_DisplayId_Touch.TabIndex = 153
        Me.Lbl_DisplayId_Touch.Text = "Trans #"
        '
        'Grd_SaleTax_Touch
        '
        Me.Grd_SaleTax_Touch.AllowUserToAddRows = False
        Me.Grd_SaleTax_Touch.AllowUserToDeleteRows = False
        Me.Grd_SaleTax_Touch.AllowUserToResizeColumns = False
        Me.Grd_SaleTax_Touch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_SaleTax_Touch.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_SaleTax_Touch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax_Touch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_SaleTax_Touch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_SaleTax_Touch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_SaleTax_Touch.GridColor = System.Drawing.Color.White
        Me.Grd_SaleTax_Touch.Location = New System.Drawing.Point(3, 255)
        Me.Grd_SaleTax_Touch.MultiSelect = False
        Me.Grd_SaleTax_Touch.Name = "Grd_SaleTax_Touch"
        Me.Grd_SaleTax_Touch.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax_Touch.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_SaleTax_Touch.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_SaleTax_Touch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_SaleTax_Touch.ShowCellErrors = False
        Me.Grd_SaleTax_Touch.ShowEditingIcon = False
        Me.Grd_SaleTax_Touch.ShowRowErrors = False
        Me.Grd_SaleTax_Touch.Size = New System.Drawing.Size(516, 167)
        Me.Grd_SaleTax_Touch.TabIndex = 4
        Me.Grd_SaleTax_Touch.TabStop = False
        '
        'Pic_TouchItems
        '
        Me.Pic_TouchItems.BackColor = System.Drawing.Color.Teal
        Me.Pic_TouchItems.Location = New System.Drawing.Point(3, 169)
        Me.Pic_TouchItems.Name = "Pic_TouchItems"
        Me.Pic_TouchItems.Size = New System.Drawing.Size(517, 138)
        Me.Pic_TouchItems.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_TouchItems.TabIndex = 6
        Me.Pic_TouchItems.TabStop = False
        '
        'Tab_TouchItems
        '
        Me.Tab_TouchItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_TouchItems.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_TouchItems.ItemSize = New System.Drawing.Size(96, 40)
        Me.Tab_TouchItems.Location = New System.Drawing.Point(3, 59)
        Me.Tab_TouchItems.Name = "Tab_TouchItems"
        Me.Tab_TouchItems.SelectedIndex = 0
        Me.Tab_TouchItems.Size = New System.Drawing.Size(1280, 498)
        Me.Tab_TouchItems.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_TouchItems.TabIndex = 5
        '
        'Pic_TouchTop
        '
        Me.Pic_TouchTop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pic_TouchTop.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Pic_TouchTop.Location = New System.Drawing.Point(3, 3)
        Me.Pic_TouchTop.Name = "Pic_TouchTop"
        Me.Pic_TouchTop.Size = New System.Drawing.Size(1280, 53)
        Me.Pic_TouchTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_TouchTop.TabIndex = 2
        Me.Pic_TouchTop.TabStop = False
        '
        'Tab_JournalEntry
        '
        Me.Tab_JournalEntry.Controls.Add(Me.Cmd_PrintJournalEntry)
        Me.Tab_JournalEntry.Controls.Add(Me.Cmd_ShowJournalEntry)
        Me.Tab_JournalEntry.Controls.Add(Me.Grd_JournalEntry)
        Me.Tab_JournalEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_JournalEntry.Name = "Tab_JournalEntry"
        Me.Tab_JournalEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_JournalEntry.Size = New System.Drawing.Size(1826, 636)
        Me.Tab_JournalEntry.TabIndex = 6
        Me.Tab_JournalEntry.Text = "Journal Entry"
        Me.Tab_JournalEntry.UseVisualStyleBackColor = True
        '
        'Cmd_PrintJournalEntry
        '
        Me.Cmd_PrintJournalEntry.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintJournalEntry.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintJournalEntry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintJournalEntry.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintJournalEntry.Location = New System.Drawing.Point(1716, 6)
        Me.Cmd_PrintJournalEntry.Name = "Cmd_PrintJournalEntry"
        Me.Cmd_PrintJournalEntry.Size = New System.Drawing.Size(97, 31)
        Me.Cmd_PrintJournalEntry.TabIndex = 214
        Me.Cmd_PrintJournalEntry.Text = "P&rint"
        Me.Cmd_PrintJournalEntry.UseVisualStyleBackColor = False
        '
        'Cmd_ShowJournalEntry
        '
        Me.Cmd_ShowJournalEntry.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowJournalEntry.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowJournalEntry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowJournalEntry.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowJournalEntry.Location = New System.Drawing.Point(1613, 6)
        Me.Cmd_ShowJournalEntry.Name = "Cmd_ShowJournalEntry"
        Me.Cmd_ShowJournalEntry.Size = New System.Drawing.Size(97, 31)
        Me.Cmd_ShowJournalEntry.TabIndex = 213
        Me.Cmd_ShowJournalEntry.Text = "&Show"
        Me.Cmd_ShowJournalEntry.UseVisualStyleBackColor = False
        '
        'Grd_JournalEntry
        '
        Me.Grd_JournalEntry.AllowUserToAddRows = False
        Me.Grd_JournalEntry.AllowUserToDeleteRows = False
        Me.Grd_JournalEntry.AllowUserToResizeColumns = False
        Me.Grd_JournalEntry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_JournalEntry.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_JournalEntry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_JournalEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_JournalEntry.GridColor = System.Drawing.Color.White
        Me.Grd_JournalEntry.Location = New System.Drawing.Point(5, 44)
        Me.Grd_JournalEntry.MultiSelect = False
        Me.Grd_JournalEntry.Name = "Grd_JournalEntry"
        Me.Grd_JournalEntry.ReadOnly = True
        Me.Grd_JournalEntry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_JournalEntry.Size = New System.Drawing.Size(1808, 580)
        Me.Grd_JournalEntry.TabIndex = 212
        '
        'Tab_Status
        '
        Me.Tab_Status.BackColor = System.Drawing.Color.White
        Me.Tab_Status.Controls.Add(Me.SplitContainer_Balances)
        Me.Tab_Status.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Status.Name = "Tab_Status"
        Me.Tab_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Status.Size = New System.Drawing.Size(1826, 636)
        Me.Tab_Status.TabIndex = 1
        Me.Tab_Status.Text = "Status"
        Me.Tab_Status.UseVisualStyleBackColor = True
        '
        'SplitContainer_Balances
        '
        Me.SplitContainer_Balances.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_Balances.Location = New System.Drawing.Point(5, 6)
        Me.SplitContainer_Balances.Name = "SplitContainer_Balances"
        '
        'SplitContainer_Balances.Panel1
        '
        Me.SplitContainer_Balances.Panel1.Controls.Add(Me.Label59)
        Me.SplitContainer_Balances.Panel1.Controls.Add(Me.Cmd_ShowCoaBalances)
        Me.SplitContainer_Balances.Panel1.Controls.Add(Me.DataGridView1)
        '
        'SplitContainer_Balances.Panel2
        '
        Me.SplitContainer_Balances.Panel2.Controls.Add(Me.SplitContainer_Ledger)
        Me.SplitContainer_Balances.Size = New System.Drawing.Size(1815, 624)
        Me.SplitContainer_Balances.SplitterDistance = 536
        Me.SplitContainer_Balances.TabIndex = 217
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label59.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Location = New System.Drawing.Point(3, 33)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 20)
        Me.Label59.TabIndex = 198
        Me.Label59.Text = "Balances :"
        '
        'Cmd_ShowCoaBalances
        '
        Me.Cmd_ShowCoaBalances.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowCoaBalances.BackColor = System.Drawing.Color.DeepPink
        Me.Cmd_ShowCoaBalances.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowCoaBalances.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowCoaBalances.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowCoaBalances.Location = New System.Drawing.Point(475, 27)
        Me.Cmd_ShowCoaBalances.Name = "Cmd_ShowCoaBalances"
        Me.Cmd_ShowCoaBalances.Size = New System.Drawing.Size(57, 25)
        Me.Cmd_ShowCoaBalances.TabIndex = 207
        Me.Cmd_ShowCoaBalances.Text = "Sho&w"
        Me.Cmd_ShowCoaBalances.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(2, 62)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(531, 559)
        Me.DataGridView1.TabIndex = 197
        '
        'SplitContainer_Ledger
        '
        Me.SplitContainer_Ledger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Ledger.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_Ledger.Location = New System.Drawing.Point(3, 4)
        Me.SplitContainer_Ledger.Name = "SplitContainer_Ledger"
        '
        'SplitContainer_Ledger.Panel1
        '
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Lbl_PartyLedger)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Cmd_ShowPartyLedger)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Lbl_PartyBalance)
        Me.SplitContainer_Ledger.Panel1.Controls.Add(Me.Grd_PartyLedger)
        '
        'SplitContainer_Ledger.Panel2
        '
        Me.SplitContainer_Ledger.Panel2.Controls.Add(Me.Button4)
        Me.SplitContainer_Ledger.Panel2.Controls.Add(Me.Label60)
        Me.SplitContainer_Ledger.Panel2.Controls.Add(Me.Grd_TableStatus)
        Me.SplitContainer_Ledger.Size = New System.Drawing.Size(1269, 617)
        Me.SplitContainer_Ledger.SplitterDistance = 543
        Me.SplitContainer_Ledger.TabIndex = 216
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.SlateGray
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(480, 27)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(57, 25)
        Me.Cmd_PrintPartyLedger.TabIndex = 209
        Me.Cmd_PrintPartyLedger.Text = "&Print"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        '
        'Cmd_ShowPartyLedger
        '
        Me.Cmd_ShowPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyLedger.BackColor = System.Drawing.Color.DeepPink
        Me.Cmd_ShowPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyLedger.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyLedger.Location = New System.Drawing.Point(417, 27)
        Me.Cmd_ShowPartyLedger.Name = "Cmd_ShowPartyLedger"
        Me.Cmd_ShowPartyLedger.Size = New System.Drawing.Size(57, 25)
        Me.Cmd_ShowPartyLedger.TabIndex = 207
        Me.Cmd_ShowPartyLedger.Text = "Sho&w"
        Me.Cmd_ShowPartyLedger.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.DeepPink
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(662, 27)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(57, 25)
        Me.Button4.TabIndex = 214
        Me.Button4.Text = "Sho&w"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label60.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label60.Location = New System.Drawing.Point(7, 33)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(95, 20)
        Me.Label60.TabIndex = 213
        Me.Label60.Text = "Table Status :"
        '
        'Grd_TableStatus
        '
        Me.Grd_TableStatus.AllowUserToAddRows = False
        Me.Grd_TableStatus.AllowUserToDeleteRows = False
        Me.Grd_TableStatus.AllowUserToResizeColumns = False
        Me.Grd_TableStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_TableStatus.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_TableStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_TableStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_TableStatus.GridColor = System.Drawing.Color.White
        Me.Grd_TableStatus.Location = New System.Drawing.Point(3, 58)
        Me.Grd_TableStatus.MultiSelect = False
        Me.Grd_TableStatus.Name = "Grd_TableStatus"
        Me.Grd_TableStatus.ReadOnly = True
        Me.Grd_TableStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_TableStatus.Size = New System.Drawing.Size(716, 556)
        Me.Grd_TableStatus.TabIndex = 210
        '
        'Tab_List
        '
        Me.Tab_List.BackColor = System.Drawing.Color.White
        Me.Tab_List.Controls.Add(Me.Panel_ChangeTag)
        Me.Tab_List.Controls.Add(Me.Panel_KnockOff)
        Me.Tab_List.Controls.Add(Me.Flp_List)
        Me.Tab_List.Controls.Add(Me.Panel_ChangeRep)
        Me.Tab_List.Controls.Add(Me.PBar)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1826, 636)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
        Me.Tab_List.UseVisualStyleBackColor = True
        '
        'Panel_ChangeTag
        '
        Me.Panel_ChangeTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ChangeTag.Controls.Add(Me.Cmb_ChangeTag)
        Me.Panel_ChangeTag.Controls.Add(Me.Lbl_ChangeTag)
        Me.Panel_ChangeTag.Controls.Add(Me.Tb_ChangeTag)
        Me.Panel_ChangeTag.Location = New System.Drawing.Point(400, 274)
        Me.Panel_ChangeTag.Name = "Panel_ChangeTag"
        Me.Panel_ChangeTag.Size = New System.Drawing.Size(298, 88)
        Me.Panel_ChangeTag.TabIndex = 241
        Me.Panel_ChangeTag.Visible = False
        '
        'Cmb_ChangeTag
        '
        Me.Cmb_ChangeTag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ChangeTag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChangeTag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_ChangeTag.FormattingEnabled = True
        Me.Cmb_ChangeTag.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Cmb_ChangeTag.Location = New System.Drawing.Point(8, 27)
        Me.Cmb_ChangeTag.Name = "Cmb_ChangeTag"
        Me.Cmb_ChangeTag.Size = New System.Drawing.Size(285, 23)
        Me.Cmb_ChangeTag.TabIndex = 194
        '
        'Lbl_ChangeTag
        '
        Me.Lbl_ChangeTag.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ChangeTag.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChangeTag.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ChangeTag.Location = New System.Drawing.Point(-1, 0)
        Me.Lbl_ChangeTag.Name = "Lbl_ChangeTag"
        Me.Lbl_ChangeTag.Size = New System.Drawing.Size(297, 20)
        Me.Lbl_ChangeTag.TabIndex = 193
        Me.Lbl_ChangeTag.Text = "Select New Tag"
        Me.Lbl_ChangeTag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_ChangeTag
        '
        Me.Tb_ChangeTag.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ChangeTag.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ChangeTag.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ChangeTagCancel, Me.Tb_ChangeTagOK})
        Me.Tb_ChangeTag.Location = New System.Drawing.Point(0, 59)
        Me.Tb_ChangeTag.Name = "Tb_ChangeTag"
        Me.Tb_ChangeTag.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ChangeTag.Size = New System.Drawing.Size(296, 27)
        Me.Tb_ChangeTag.TabIndex = 189
        Me.Tb_ChangeTag.Text = "ToolStrip2"
        '
        'Tb_ChangeTagCancel
        '
        Me.Tb_ChangeTagCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeTagCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ChangeTagCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeTagCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeTagCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeTagCancel.Image = CType(resources.GetObject("Tb_ChangeTagCancel.Image"), System.Drawing.Image)
        Me.Tb_ChangeTagCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeTagCancel.Name = "Tb_ChangeTagCancel"
        Me.Tb_ChangeTagCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ChangeTagCancel.Text = "Cance&l"
        '
        'Tb_ChangeTagOK
        '
        Me.Tb_ChangeTagOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeTagOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ChangeTagOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeTagOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeTagOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeTagOK.Image = CType(resources.GetObject("Tb_ChangeTagOK.Image"), System.Drawing.Image)
        Me.Tb_ChangeTagOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeTagOK.Name = "Tb_ChangeTagOK"
        Me.Tb_ChangeTagOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ChangeTagOK.Text = "&Ok"
        '
        'Panel_KnockOff
        '
        Me.Panel_KnockOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_KnockOff.Controls.Add(Me.Dt_KnockOff)
        Me.Panel_KnockOff.Controls.Add(Me.Lbl_KnockOff)
        Me.Panel_KnockOff.Controls.Add(Me.Tb_KnockOff)
        Me.Panel_KnockOff.Controls.Add(Me.SlcMultiCombo_KnockOff)
        Me.Panel_KnockOff.Location = New System.Drawing.Point(762, 274)
        Me.Panel_KnockOff.Name = "Panel_KnockOff"
        Me.Panel_KnockOff.Size = New System.Drawing.Size(302, 178)
        Me.Panel_KnockOff.TabIndex = 236
        Me.Panel_KnockOff.Visible = False
        '
        'Dt_KnockOff
        '
        Me.Dt_KnockOff.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_KnockOff.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_KnockOff.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_KnockOff.Location = New System.Drawing.Point(62, 33)
        Me.Dt_KnockOff.Name = "Dt_KnockOff"
        Me.Dt_KnockOff.Size = New System.Drawing.Size(177, 25)
        Me.Dt_KnockOff.TabIndex = 194
        '
        'Lbl_KnockOff
        '
        Me.Lbl_KnockOff.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_KnockOff.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_KnockOff.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_KnockOff.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_KnockOff.Name = "Lbl_KnockOff"
        Me.Lbl_KnockOff.Size = New System.Drawing.Size(302, 20)
        Me.Lbl_KnockOff.TabIndex = 193
        Me.Lbl_KnockOff.Text = "Select New"
        Me.Lbl_KnockOff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_KnockOff
        '
        Me.Tb_KnockOff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_KnockOff.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_KnockOff.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_KnockOffCancel, Me.Tb_KnockOffOk})
        Me.Tb_KnockOff.Location = New System.Drawing.Point(0, 149)
        Me.Tb_KnockOff.Name = "Tb_KnockOff"
        Me.Tb_KnockOff.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_KnockOff.Size = New System.Drawing.Size(300, 27)
        Me.Tb_KnockOff.TabIndex = 189
        Me.Tb_KnockOff.Text = "ToolStrip2"
        '
        'Tb_KnockOffCancel
        '
        Me.Tb_KnockOffCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_KnockOffCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_KnockOffCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_KnockOffCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_KnockOffCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_KnockOffCancel.Image = CType(resources.GetObject("Tb_KnockOffCancel.Image"), System.Drawing.Image)
        Me.Tb_KnockOffCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_KnockOffCancel.Name = "Tb_KnockOffCancel"
        Me.Tb_KnockOffCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_KnockOffCancel.Text = "Cance&l"
        '
        'Tb_KnockOffOk
        '
        Me.Tb_KnockOffOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_KnockOffOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_KnockOffOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_KnockOffOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_KnockOffOk.ForeColor = System.Drawing.Color.White
        Me.Tb_KnockOffOk.Image = CType(resources.GetObject("Tb_KnockOffOk.Image"), System.Drawing.Image)
        Me.Tb_KnockOffOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_KnockOffOk.Name = "Tb_KnockOffOk"
        Me.Tb_KnockOffOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_KnockOffOk.Text = "&Ok"
        '
        'SlcMultiCombo_KnockOff
        '
        Me.SlcMultiCombo_KnockOff.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_KnockOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_KnockOff.Location = New System.Drawing.Point(13, 75)
        Me.SlcMultiCombo_KnockOff.MyId = ""
        Me.SlcMultiCombo_KnockOff.MyText = ""
        Me.SlcMultiCombo_KnockOff.Name = "SlcMultiCombo_KnockOff"
        Me.SlcMultiCombo_KnockOff.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_KnockOff.TabIndex = 21
        '
        'Flp_List
        '
        Me.Flp_List.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_List.Controls.Add(Me.Tlp_LetterHeadFind)
        Me.Flp_List.Controls.Add(Me.Tlp_DateFindFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_VoucherIdFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_RefFind)
        Me.Flp_List.Controls.Add(Me.Tlp_VehicleFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RepFind)
        Me.Flp_List.Controls.Add(Me.Tlp_MmFind)
        Me.Flp_List.Controls.Add(Me.Tlp_TagFind)
        Me.Flp_List.Controls.Add(Me.Tlp_PartyFolioFind)
        Me.Flp_List.Controls.Add(Me.Tlp_CustomerFind)
        Me.Flp_List.Controls.Add(Me.Tlp_FindCustCellNumber)
        Me.Flp_List.Controls.Add(Me.Tlp_FindCustName)
        Me.Flp_List.Controls.Add(Me.Tlp_FindCustAddress)
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindFrom)
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindTo)
        Me.Flp_List.Controls.Add(Me.Tlp_Barcode)
        Me.Flp_List.Controls.Add(Me.Tlp_ItemFind)
        Me.Flp_List.Controls.Add(Me.Tlp_LineRemarksFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RateFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RemarksFind)
        Me.Flp_List.Controls.Add(Me.Tlp_SerializedInventory)
        Me.Flp_List.Controls.Add(Me.Tlp_ShowResult)
        Me.Flp_List.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
    End Sub
End Class
