Partial Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Customers3))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Image = CType(resources.GetObject("ToolStripLabel2.Image"), System.Drawing.Image)
        Me.ToolStripLabel2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel2.Text = "Selected :"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'Txt_StandingCount
        '
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingCount.Text = "0"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel3.Text = "of"
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingAt.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripLabel1.Text = "Standing at: "
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeRows = False
        Me.Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(404, 9)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1509, 840)
        Me.Grd_Results.TabIndex = 11
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_Setup.TabIndex = 6
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1913, 874)
        Me.Grd_Setup.TabIndex = 3
        '
        'Tab_Options
        '
        Me.Tab_Options.BackColor = System.Drawing.Color.White
        Me.Tab_Options.Controls.Add(Me.Tlp_GainLedgerAccount)
        Me.Tab_Options.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Options.Name = "Tab_Options"
        Me.Tab_Options.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Options.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_Options.TabIndex = 8
        Me.Tab_Options.Text = "Options"
        Me.Tab_Options.UseVisualStyleBackColor = True
        '
        'Tlp_GainLedgerAccount
        '
        Me.Tlp_GainLedgerAccount.AutoSize = True
        Me.Tlp_GainLedgerAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_GainLedgerAccount.ColumnCount = 2
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 224.0!))
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 351.0!))
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.Label29, 0, 0)
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.SlcMultiCombo_LedgerAccHeadCoaId, 1, 0)
        Me.Tlp_GainLedgerAccount.Location = New System.Drawing.Point(13, 13)
        Me.Tlp_GainLedgerAccount.Name = "Tlp_GainLedgerAccount"
        Me.Tlp_GainLedgerAccount.RowCount = 1
        Me.Tlp_GainLedgerAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_GainLedgerAccount.Size = New System.Drawing.Size(575, 26)
        Me.Tlp_GainLedgerAccount.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(218, 23)
        Me.Label29.TabIndex = 192
        Me.Label29.Text = "Head Ledger A/c. for Auto-Create"
        '
        'SlcMultiCombo_LedgerAccHeadCoaId
        '
        Me.SlcMultiCombo_LedgerAccHeadCoaId.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Location = New System.Drawing.Point(227, 3)
        Me.SlcMultiCombo_LedgerAccHeadCoaId.MyId = ""
        Me.SlcMultiCombo_LedgerAccHeadCoaId.MyText = ""
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Name = "SlcMultiCombo_LedgerAccHeadCoaId"
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LedgerAccHeadCoaId.TabIndex = 193
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Lbl_FormCaption)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Txt_CustomerId)
        Me.Panel1.Controls.Add(Me.Tb_CmbFiscalYear)
        Me.Panel1.Controls.Add(Me.Tb_CmbCompany)
        Me.Panel1.Controls.Add(Me.Tb_Main)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1940, 129)
        Me.Panel1.TabIndex = 5007
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1940, 34)
        Me.Lbl_FormCaption.TabIndex = 0
        Me.Lbl_FormCaption.Text = "Customers"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(16, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.TabIndex = 5003
        Me.Label2.Text = "Fiscal Year"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label18.Location = New System.Drawing.Point(293, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 20)
        Me.Label18.TabIndex = 5004
        Me.Label18.Text = "Company"
        '
        'Tb_CmbFiscalYear
        '
        Me.Tb_CmbFiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbFiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbFiscalYear.FormattingEnabled = True
        Me.Tb_CmbFiscalYear.Location = New System.Drawing.Point(101, 89)
        Me.Tb_CmbFiscalYear.Name = "Tb_CmbFiscalYear"
        Me.Tb_CmbFiscalYear.Size = New System.Drawing.Size(168, 28)
        Me.Tb_CmbFiscalYear.TabIndex = 0
        '
        'Tb_CmbCompany
        '
        Me.Tb_CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbCompany.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbCompany.FormattingEnabled = True
        Me.Tb_CmbCompany.Location = New System.Drawing.Point(372, 89)
        Me.Tb_CmbCompany.Name = "Tb_CmbCompany"
        Me.Tb_CmbCompany.Size = New System.Drawing.Size(309, 28)
        Me.Tb_CmbCompany.TabIndex = 1
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.ToolStripTxt_Itembarcode, Me.Tb_Copy, Me.Tb_Paste, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(9, 36)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(380, 39)
        Me.Tb_Main.TabIndex = 1
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'Tb_Add
        '
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Image = CType(resources.GetObject("Tb_Add.Image"), System.Drawing.Image)
        Me.Tb_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Add.Size = New System.Drawing.Size(49, 32)
        Me.Tb_Add.Text = "&Add"
        '
        'Tb_Delete
        '
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Image = CType(resources.GetObject("Tb_Delete.Image"), System.Drawing.Image)
        Me.Tb_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Size = New System.Drawing.Size(57, 32)
        Me.Tb_Delete.Text = "&Delete"
        '
        'Tb_Edit
        '
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Image = CType(resources.GetObject("Tb_Edit.Image"), System.Drawing.Image)
        Me.Tb_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Size = New System.Drawing.Size(39, 32)
        Me.Tb_Edit.Text = "&Edit"
        '
        'Tb_Revert
        '
        Me.Tb_Revert.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Revert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Revert.ForeColor = System.Drawing.Color.White
        Me.Tb_Revert.Image = CType(resources.GetObject("Tb_Revert.Image"), System.Drawing.Image)
        Me.Tb_Revert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Revert.Name = "Tb_Revert"
        Me.Tb_Revert.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Revert.Size = New System.Drawing.Size(63, 32)
        Me.Tb_Revert.Text = "&Revert"
        Me.Tb_Revert.Visible = False
        '
        'Tb_Save
        '
        Me.Tb_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Save.ForeColor = System.Drawing.Color.White
        Me.Tb_Save.Image = CType(resources.GetObject("Tb_Save.Image"), System.Drawing.Image)
        Me.Tb_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Size = New System.Drawing.Size(44, 32)
        Me.Tb_Save.Text = "&Save"
        Me.Tb_Save.Visible = False
        '
        'Tb_find
        '
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Image = CType(resources.GetObject("Tb_find.Image"), System.Drawing.Image)
        Me.Tb_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_find.Text = "F&ind"
        '
        'Tb_Print
        '
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "&Print"
        '
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
        '
        'Tb_Copy
        '
        Me.Tb_Copy.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Copy.ForeColor = System.Drawing.Color.White
        Me.Tb_Copy.Image = CType(resources.GetObject("Tb_Copy.Image"), System.Drawing.Image)
        Me.Tb_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Copy.Name = "Tb_Copy"
        Me.Tb_Copy.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Copy.Text = "Copy"
        '
        'Tb_Paste
        '
        Me.Tb_Paste.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Paste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Paste.ForeColor = System.Drawing.Color.White
        Me.Tb_Paste.Image = CType(resources.GetObject("Tb_Paste.Image"), System.Drawing.Image)
        Me.Tb_Paste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Paste.Name = "Tb_Paste"
        Me.Tb_Paste.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Paste.Text = "Paste"
        '
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Size = New System.Drawing.Size(49, 32)
        Me.tb_Close.Text = "&Close"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 1063)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1940, 37)
        Me.Tb_Navigation.TabIndex = 5008
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Me.Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_First.Size = New System.Drawing.Size(87, 30)
        Me.Move_First.Text = "Move Firs&t"
        '
        'Move_Previous
        '
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Me.Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Previous.Size = New System.Drawing.Size(115, 30)
        Me.Move_Previous.Text = "Move Pre&vious"
        '
        'Tb_Refresh
        '
        Me.Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Me.Tb_Refresh.Text = "Refresh"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Me.Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Next.Size = New System.Drawing.Size(91, 30)
        Me.Move_Next.Text = "Move &Next"
        '
        'Move_Last
        '
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(3, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13062
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Frm_Customers3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1940, 1100)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Customers3"
        Me.Text = "Customers"
        CType(Me.Grd_PriceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_PriceList.ResumeLayout(False)
        Me.Panel_PriceList.PerformLayout()
        Me.Tb_PriceList.ResumeLayout(False)
        Me.Tb_PriceList.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Tlp_ShipTo.ResumeLayout(False)
        Me.Tlp_ShipTo.PerformLayout()
        Me.Tlp_OtherDetail.ResumeLayout(False)
        Me.Tlp_OtherDetail.PerformLayout()
        Me.Tlp_2.ResumeLayout(False)
        Me.Tlp_2.PerformLayout()
        Me.Panel_DeliveryDays.ResumeLayout(False)
        Me.Panel_DeliveryDays.PerformLayout()
        Me.Tlp_PercentToAdd.ResumeLayout(False)
        Me.Tlp_PercentToAdd.PerformLayout()
        Me.Tlp_SubList.ResumeLayout(False)
        Me.Tlp_SubList.PerformLayout()
        Me.Tlp_API.ResumeLayout(False)
        Me.Tlp_API.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel_ShipmentCharges.ResumeLayout(False)
        Me.SplitContainer_ShipmentCharges.Panel1.ResumeLayout(False)
        Me.SplitContainer_ShipmentCharges.Panel2.ResumeLayout(False)
        Me.SplitContainer_ShipmentCharges.Panel2.PerformLayout()
        Me.SplitContainer_ShipmentCharges.ResumeLayout(False)
        Me.Tlp_ShipmentCharges.ResumeLayout(False)
        Me.Tlp_ShipmentCharges.PerformLayout()
        Me.Panel_OB.ResumeLayout(False)
        Me.Panel_OB.PerformLayout()
        CType(Me.Grd_CoaOpening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_OpenBal.ResumeLayout(False)
        Me.Tb_OpenBal.PerformLayout()
        Me.Panel_Pics.ResumeLayout(False)
        Me.Panel_Pics.PerformLayout()
        Me.Tb_Pics.ResumeLayout(False)
        Me.Tb_Pics.PerformLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Discounts.ResumeLayout(False)
        Me.Panel_Discounts.ResumeLayout(False)
        CType(Me.Grd_Discounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Jobs.ResumeLayout(False)
        Me.Tab_Jobs.PerformLayout()
        CType(Me.Grd_JobParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Jobs.ResumeLayout(False)
        Me.Tb_Jobs.PerformLayout()
        Me.Tab_OtherDetails.ResumeLayout(False)
        Me.Tab_OtherDetails.PerformLayout()
        Me.Tlp_Nominee.ResumeLayout(False)
        Me.Tlp_Nominee.PerformLayout()
        Me.Tb_FamilyMembers.ResumeLayout(False)
        Me.Tb_FamilyMembers.PerformLayout()
        CType(Me.Grd_FamilyMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_PriceList.ResumeLayout(False)
        Me.Tab_mainStatus.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Subscription.ResumeLayout(False)
        Me.Tab_Subscription.PerformLayout()
        Me.Tb_Subscription.ResumeLayout(False)
        Me.Tb_Subscription.PerformLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        Me.Panel_SMS.ResumeLayout(False)
        Me.Panel_SMS.PerformLayout()
        Me.Tb_PanelFind.ResumeLayout(False)
        Me.Tb_PanelFind.PerformLayout()
        Me.Panel_ShipmentChgApply.ResumeLayout(False)
        Me.Panel_ShipmentChgApply.PerformLayout()
        Me.Tb_PanelShipmentOKCancel.ResumeLayout(False)
        Me.Tb_PanelShipmentOKCancel.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Options.ResumeLayout(False)
        Me.Tab_Options.PerformLayout()
        Me.Tlp_GainLedgerAccount.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
