Imports slcMultiCombo

Partial Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_JV_Pending))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Tb_AddDeleteEditD = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddJVd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteJVd = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Grd_JV = New System.Windows.Forms.DataGridView()
        Me.Txt_AmountTotal = New System.Windows.Forms.TextBox()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Txt_VoucherId = New System.Windows.Forms.TextBox()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_Description = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.Panel_ListFilter = New System.Windows.Forms.Panel()
        Me.Cmd_PrintSummary = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_DisplayIdFrom = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_DisplayIdTo = New System.Windows.Forms.TextBox()
        Me.Cmd_PrintDetail = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txt_Narration = New System.Windows.Forms.TextBox()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_AmountFrom = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_Coa = New slcMultiCombo.slcMultiCombo()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txt_AmountTo = New System.Windows.Forms.TextBox()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_StatusSelected = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel11 = New System.Windows.Forms.ToolStripLabel()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_AddDoubleEntry = New System.Windows.Forms.ToolStripButton()
        Me.Panel1.SuspendLayout()
        Me.Tb_AddDeleteEditD.SuspendLayout()
        CType(Me.Grd_JV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
        Me.Tab_List.SuspendLayout()
        Me.Panel_ListFilter.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Tb_AddDeleteEditD)
        Me.Panel1.Controls.Add(Me.Lbl_Amount)
        Me.Panel1.Controls.Add(Me.Grd_JV)
        Me.Panel1.Controls.Add(Me.Txt_AmountTotal)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1185, 290)
        Me.Panel1.TabIndex = 13
        '
        'Tb_AddDeleteEditD
        '
        Me.Tb_AddDeleteEditD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddDoubleEntry, Me.Tb_AddJVd, Me.Tb_DeleteJVd})
        Me.Tb_AddDeleteEditD.Location = New System.Drawing.Point(6, 0)
        Me.Tb_AddDeleteEditD.Name = "Tb_AddDeleteEditD"
        Me.Tb_AddDeleteEditD.Size = New System.Drawing.Size(215, 25)
        Me.Tb_AddDeleteEditD.TabIndex = 12
        Me.Tb_AddDeleteEditD.Text = "ToolStrip3"
        '
        'Tb_AddJVd
        '
        Me.Tb_AddJVd.BackColor = System.Drawing.Color.Gold
        Me.Tb_AddJVd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddJVd.ForeColor = System.Drawing.Color.Black
        Me.Tb_AddJVd.Image = CType(resources.GetObject("Tb_AddJVd.Image"), System.Drawing.Image)
        Me.Tb_AddJVd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddJVd.Name = "Tb_AddJVd"
        Me.Tb_AddJVd.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddJVd.Text = "&Add"
        Me.Tb_AddJVd.Visible = False
        '
        'Tb_DeleteJVd
        '
        Me.Tb_DeleteJVd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteJVd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteJVd.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteJVd.Image = CType(resources.GetObject("Tb_DeleteJVd.Image"), System.Drawing.Image)
        Me.Tb_DeleteJVd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteJVd.Name = "Tb_DeleteJVd"
        Me.Tb_DeleteJVd.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteJVd.Text = "&Delete"
        Me.Tb_DeleteJVd.Visible = False
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Amount.AutoSize = True
        Me.Lbl_Amount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Amount.ForeColor = System.Drawing.Color.ForestGreen
        Me.Lbl_Amount.Location = New System.Drawing.Point(819, 5)
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Size = New System.Drawing.Size(108, 17)
        Me.Lbl_Amount.TabIndex = 18
        Me.Lbl_Amount.Text = "Total of Amount"
        '
        'Grd_JV
        '
        Me.Grd_JV.AllowUserToAddRows = False
        Me.Grd_JV.AllowUserToDeleteRows = False
        Me.Grd_JV.AllowUserToResizeColumns = False
        Me.Grd_JV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_JV.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_JV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_JV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_JV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_JV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_JV.GridColor = System.Drawing.Color.White
        Me.Grd_JV.Location = New System.Drawing.Point(3, 38)
        Me.Grd_JV.MultiSelect = False
        Me.Grd_JV.Name = "Grd_JV"
        Me.Grd_JV.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_JV.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_JV.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_JV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_JV.ShowCellErrors = False
        Me.Grd_JV.ShowEditingIcon = False
        Me.Grd_JV.ShowRowErrors = False
        Me.Grd_JV.Size = New System.Drawing.Size(1179, 249)
        Me.Grd_JV.TabIndex = 11
        '
        'Txt_AmountTotal
        '
        Me.Txt_AmountTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_AmountTotal.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_AmountTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_AmountTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountTotal.ForeColor = System.Drawing.Color.White
        Me.Txt_AmountTotal.Location = New System.Drawing.Point(933, 3)
        Me.Txt_AmountTotal.Name = "Txt_AmountTotal"
        Me.Txt_AmountTotal.Size = New System.Drawing.Size(249, 25)
        Me.Txt_AmountTotal.TabIndex = 17
        Me.Txt_AmountTotal.TabStop = False
        Me.Txt_AmountTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(300, 50)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(197, 23)
        Me.Cmb_FiscalYear.TabIndex = 181
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(228, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 183
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(573, 52)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(502, 23)
        Me.Cmb_Company.TabIndex = 182
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(503, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 15)
        Me.Label7.TabIndex = 184
        Me.Label7.Text = "Company"
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(54, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(2, 88)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1219, 474)
        Me.Tab_Main.TabIndex = 185
        '
        'Tab_Entry
        '
        Me.Tab_Entry.Controls.Add(Me.SplitContainer1)
        Me.Tab_Entry.Controls.Add(Me.Txt_VoucherId)
        Me.Tab_Entry.Controls.Add(Me.Tlp_1)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(1211, 436)
        Me.Tab_Entry.TabIndex = 0
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(15, 101)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Panel2MinSize = 0
        Me.SplitContainer1.Size = New System.Drawing.Size(1193, 332)
        Me.SplitContainer1.SplitterDistance = 166
        Me.SplitContainer1.TabIndex = 192
        '
        'Txt_VoucherId
        '
        Me.Txt_VoucherId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_VoucherId.Enabled = False
        Me.Txt_VoucherId.Location = New System.Drawing.Point(1130, 7)
        Me.Txt_VoucherId.Name = "Txt_VoucherId"
        Me.Txt_VoucherId.Size = New System.Drawing.Size(75, 25)
        Me.Txt_VoucherId.TabIndex = 191
        Me.Txt_VoucherId.TabStop = False
        '
        'Tlp_1
        '
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 674.0!))
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_Description, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Label22, 0, 1)
        Me.Tlp_1.Location = New System.Drawing.Point(15, 6)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 2
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(783, 89)
        Me.Tlp_1.TabIndex = 190
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DisplayId.BackColor = System.Drawing.Color.White
        Me.Lbl_DisplayId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(112, 3)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(92, 20)
        Me.Lbl_DisplayId.TabIndex = 13
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "Voucher No."
        '
        'Txt_Description
        '
        Me.Txt_Description.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Description.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Description.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Description.Location = New System.Drawing.Point(112, 29)
        Me.Txt_Description.Name = "Txt_Description"
        Me.Txt_Description.Size = New System.Drawing.Size(668, 23)
        Me.Txt_Description.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(3, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 15)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Description"
        '
        'Tab_List
        '
        Me.Tab_List.Controls.Add(Me.Panel_ListFilter)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1211, 436)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
        Me.Tab_List.UseVisualStyleBackColor = True
        '
        'Panel_ListFilter
        '
        Me.Panel_ListFilter.Controls.Add(Me.Cmd_PrintSummary)
        Me.Panel_ListFilter.Controls.Add(Me.Label8)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_DisplayIdFrom)
        Me.Panel_ListFilter.Controls.Add(Me.Label12)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_DisplayIdTo)
        Me.Panel_ListFilter.Controls.Add(Me.Cmd_PrintDetail)
        Me.Panel_ListFilter.Controls.Add(Me.Label9)
        Me.Panel_ListFilter.Controls.Add(Me.Label20)
        Me.Panel_ListFilter.Controls.Add(Me.Label18)
        Me.Panel_ListFilter.Controls.Add(Me.Label17)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_Narration)
        Me.Panel_ListFilter.Controls.Add(Me.Cmd_ShowResults)
        Me.Panel_ListFilter.Controls.Add(Me.Label16)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_AmountFrom)
        Me.Panel_ListFilter.Controls.Add(Me.SlcMultiCombo_Coa)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Panel_ListFilter.Controls.Add(Me.Dt_To)
        Me.Panel_ListFilter.Controls.Add(Me.Label15)
        Me.Panel_ListFilter.Controls.Add(Me.Label10)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Panel_ListFilter.Controls.Add(Me.Dt_From)
        Me.Panel_ListFilter.Controls.Add(Me.Label14)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_AmountTo)
        Me.Panel_ListFilter.Location = New System.Drawing.Point(6, 5)
        Me.Panel_ListFilter.Name = "Panel_ListFilter"
        Me.Panel_ListFilter.Size = New System.Drawing.Size(913, 158)
        Me.Panel_ListFilter.TabIndex = 237
        '
        'Cmd_PrintSummary
        '
        Me.Cmd_PrintSummary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintSummary.AutoSize = True
        Me.Cmd_PrintSummary.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_PrintSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintSummary.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintSummary.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PrintSummary.Location = New System.Drawing.Point(760, 80)
        Me.Cmd_PrintSummary.Name = "Cmd_PrintSummary"
        Me.Cmd_PrintSummary.Size = New System.Drawing.Size(144, 32)
        Me.Cmd_PrintSummary.TabIndex = 182
        Me.Cmd_PrintSummary.Text = "Print Summary"
        Me.Cmd_PrintSummary.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(11, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 19)
        Me.Label8.TabIndex = 180
        Me.Label8.Text = "From V. Id."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_DisplayIdFrom
        '
        Me.Txt_DisplayIdFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DisplayIdFrom.Location = New System.Drawing.Point(107, 9)
        Me.Txt_DisplayIdFrom.Name = "Txt_DisplayIdFrom"
        Me.Txt_DisplayIdFrom.Size = New System.Drawing.Size(64, 25)
        Me.Txt_DisplayIdFrom.TabIndex = 137
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(27, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 19)
        Me.Label12.TabIndex = 181
        Me.Label12.Text = "To V. Id."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_DisplayIdTo
        '
        Me.Txt_DisplayIdTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DisplayIdTo.Location = New System.Drawing.Point(107, 32)
        Me.Txt_DisplayIdTo.Name = "Txt_DisplayIdTo"
        Me.Txt_DisplayIdTo.Size = New System.Drawing.Size(64, 25)
        Me.Txt_DisplayIdTo.TabIndex = 138
        '
        'Cmd_PrintDetail
        '
        Me.Cmd_PrintDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintDetail.AutoSize = True
        Me.Cmd_PrintDetail.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_PrintDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintDetail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintDetail.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PrintDetail.Location = New System.Drawing.Point(760, 42)
        Me.Cmd_PrintDetail.Name = "Cmd_PrintDetail"
        Me.Cmd_PrintDetail.Size = New System.Drawing.Size(144, 32)
        Me.Cmd_PrintDetail.TabIndex = 150
        Me.Cmd_PrintDetail.Text = "Print Detail"
        Me.Cmd_PrintDetail.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(3, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 19)
        Me.Label9.TabIndex = 154
        Me.Label9.Text = "From Date"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(290, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 19)
        Me.Label20.TabIndex = 146
        Me.Label20.Text = "From #"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(4, 111)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 36)
        Me.Label18.TabIndex = 148
        Me.Label18.Text = "Narration contains"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(3, 87)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 19)
        Me.Label17.TabIndex = 149
        Me.Label17.Text = "Chart of A/C #"
        '
        'Txt_Narration
        '
        Me.Txt_Narration.Location = New System.Drawing.Point(107, 111)
        Me.Txt_Narration.Multiline = True
        Me.Txt_Narration.Name = "Txt_Narration"
        Me.Txt_Narration.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Narration.Size = New System.Drawing.Size(286, 39)
        Me.Txt_Narration.TabIndex = 146
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.AutoSize = True
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(760, 4)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(144, 32)
        Me.Cmd_ShowResults.TabIndex = 149
        Me.Cmd_ShowResults.Text = "&Show Detail"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(424, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(145, 19)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "Amount Greater than "
        '
        'Txt_AmountFrom
        '
        Me.Txt_AmountFrom.Location = New System.Drawing.Point(570, 3)
        Me.Txt_AmountFrom.Name = "Txt_AmountFrom"
        Me.Txt_AmountFrom.Size = New System.Drawing.Size(91, 25)
        Me.Txt_AmountFrom.TabIndex = 143
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(107, 87)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Coa.TabIndex = 145
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(354, 4)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(64, 25)
        Me.Txt_VoucherIdFrom.TabIndex = 141
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(354, 58)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(185, 25)
        Me.Dt_To.TabIndex = 140
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(307, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 19)
        Me.Label15.TabIndex = 151
        Me.Label15.Text = "To #"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(297, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 19)
        Me.Label10.TabIndex = 155
        Me.Label10.Text = "To Date"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(354, 27)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(64, 25)
        Me.Txt_VoucherIdTo.TabIndex = 142
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(107, 58)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(184, 25)
        Me.Dt_From.TabIndex = 139
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(471, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 19)
        Me.Label14.TabIndex = 152
        Me.Label14.Text = "and Less than "
        '
        'Txt_AmountTo
        '
        Me.Txt_AmountTo.Location = New System.Drawing.Point(570, 29)
        Me.Txt_AmountTo.Name = "Txt_AmountTo"
        Me.Txt_AmountTo.Size = New System.Drawing.Size(91, 25)
        Me.Txt_AmountTo.TabIndex = 144
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.ToolStripSeparator4, Me.Tb_StatusSelected, Me.ToolStripLabel11})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 411)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1211, 25)
        Me.tb_ResultActions.TabIndex = 234
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll
        '
        Me.Tb_ActionSelectAll.AutoToolTip = False
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll.Text = "Select &All"
        '
        'Tb_ActionSelectNone
        '
        Me.Tb_ActionSelectNone.AutoToolTip = False
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone.Text = "Select N&one"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_StatusSelected
        '
        Me.Tb_StatusSelected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelected.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tb_StatusSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_StatusSelected.Image = CType(resources.GetObject("Tb_StatusSelected.Image"), System.Drawing.Image)
        Me.Tb_StatusSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelected.Name = "Tb_StatusSelected"
        Me.Tb_StatusSelected.Size = New System.Drawing.Size(31, 22)
        Me.Tb_StatusSelected.Text = "0.00"
        '
        'ToolStripLabel11
        '
        Me.ToolStripLabel11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel11.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripLabel11.Image = CType(resources.GetObject("ToolStripLabel11.Image"), System.Drawing.Image)
        Me.ToolStripLabel11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel11.Name = "ToolStripLabel11"
        Me.ToolStripLabel11.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel11.Text = "Selected :"
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeColumns = False
        Me.Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(6, 169)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1197, 236)
        Me.Grd_Results.TabIndex = 149
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1211, 436)
        Me.Tab_Setup.TabIndex = 3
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1205, 430)
        Me.Grd_Setup.TabIndex = 5
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_find, Me.Tb_Print})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 43)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Size = New System.Drawing.Size(223, 35)
        Me.ToolStrip1.TabIndex = 186
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Tb_Add
        '
        Me.Tb_Add.AutoSize = False
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Image = CType(resources.GetObject("Tb_Add.Image"), System.Drawing.Image)
        Me.Tb_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Size = New System.Drawing.Size(41, 32)
        Me.Tb_Add.Text = "&Add"
        '
        'Tb_Delete
        '
        Me.Tb_Delete.AutoSize = False
        Me.Tb_Delete.BackColor = System.Drawing.Color.Crimson
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Image = CType(resources.GetObject("Tb_Delete.Image"), System.Drawing.Image)
        Me.Tb_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Size = New System.Drawing.Size(57, 32)
        Me.Tb_Delete.Text = "&Delete"
        '
        'Tb_Edit
        '
        Me.Tb_Edit.AutoSize = False
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Image = CType(resources.GetObject("Tb_Edit.Image"), System.Drawing.Image)
        Me.Tb_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Size = New System.Drawing.Size(39, 32)
        Me.Tb_Edit.Text = "&Edit"
        '
        'Tb_find
        '
        Me.Tb_find.AutoSize = False
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Image = CType(resources.GetObject("Tb_find.Image"), System.Drawing.Image)
        Me.Tb_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_find.Text = "&Find"
        '
        'Tb_Print
        '
        Me.Tb_Print.AutoSize = False
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "&Print"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.AutoSize = False
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 565)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1221, 30)
        Me.Tb_Navigation.TabIndex = 187
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Me.Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Size = New System.Drawing.Size(81, 27)
        Me.Move_First.Text = "Move Firs&t"
        '
        'Move_Previous
        '
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Me.Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Size = New System.Drawing.Size(109, 27)
        Me.Move_Previous.Text = "Move Pre&vious"
        '
        'Tb_Refresh
        '
        Me.Tb_Refresh.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 27)
        Me.Tb_Refresh.Text = "Refres&h"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Me.Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Size = New System.Drawing.Size(85, 27)
        Me.Move_Next.Text = "Move &Next"
        '
        'Move_Last
        '
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Size = New System.Drawing.Size(80, 27)
        Me.Move_Last.Text = "Move &Last"
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1221, 34)
        Me.Lbl_FormCaption.TabIndex = 13062
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(2, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13063
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1159, -3)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(63, 39)
        Me.Tb_Main.TabIndex = 13065
        Me.Tb_Main.Text = "ToolStrip1"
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
        Me.tb_Close.Padding = New System.Windows.Forms.Padding(4)
        Me.tb_Close.Size = New System.Drawing.Size(57, 32)
        Me.tb_Close.Text = "&Close"
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Revert, Me.Tb_Save})
        Me.ToolStrip4.Location = New System.Drawing.Point(1121, 43)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip4.Size = New System.Drawing.Size(102, 25)
        Me.ToolStrip4.TabIndex = 13066
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'Tb_Revert
        '
        Me.Tb_Revert.AutoSize = False
        Me.Tb_Revert.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Revert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Revert.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Revert.ForeColor = System.Drawing.Color.White
        Me.Tb_Revert.Image = CType(resources.GetObject("Tb_Revert.Image"), System.Drawing.Image)
        Me.Tb_Revert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Revert.Name = "Tb_Revert"
        Me.Tb_Revert.Size = New System.Drawing.Size(55, 32)
        Me.Tb_Revert.Text = "&Revert"
        Me.Tb_Revert.Visible = False
        '
        'Tb_Save
        '
        Me.Tb_Save.AutoSize = False
        Me.Tb_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Save.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Save.ForeColor = System.Drawing.Color.White
        Me.Tb_Save.Image = CType(resources.GetObject("Tb_Save.Image"), System.Drawing.Image)
        Me.Tb_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Size = New System.Drawing.Size(44, 32)
        Me.Tb_Save.Text = "&Save"
        Me.Tb_Save.Visible = False
        '
        'Tb_AddDoubleEntry
        '
        Me.Tb_AddDoubleEntry.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddDoubleEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddDoubleEntry.ForeColor = System.Drawing.Color.White
        Me.Tb_AddDoubleEntry.Image = CType(resources.GetObject("Tb_AddDoubleEntry.Image"), System.Drawing.Image)
        Me.Tb_AddDoubleEntry.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddDoubleEntry.Name = "Tb_AddDoubleEntry"
        Me.Tb_AddDoubleEntry.Size = New System.Drawing.Size(104, 22)
        Me.Tb_AddDoubleEntry.Text = "Add Double Entry"
        Me.Tb_AddDoubleEntry.Visible = False
        '
        'Frm_JV_Pending
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1221, 595)
        Me.Controls.Add(Me.ToolStrip4)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_JV_Pending"
        Me.Text = "Journal Voucher"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tb_AddDeleteEditD.ResumeLayout(False)
        Me.Tb_AddDeleteEditD.PerformLayout()
        CType(Me.Grd_JV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Tab_List.ResumeLayout(False)
        Me.Tab_List.PerformLayout()
        Me.Panel_ListFilter.ResumeLayout(False)
        Me.Panel_ListFilter.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
