Partial Class Frm_Schedule_PaymentReceipt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Schedule_PaymentReceipt))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddJvMultipleD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_AddJVd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteJVd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditJvd = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Schedule = New System.Windows.Forms.DataGridView()
        Me.Txt_ScheduledAmountTotal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Difference = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_EntryAmountTotal = New System.Windows.Forms.TextBox()
        Me.Txt_VoucherId = New System.Windows.Forms.TextBox()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Party = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_PartyName = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Voucher = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Voucher = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Lbl_VoucherType = New System.Windows.Forms.Label()
        Me.Cmb_VoucherType = New System.Windows.Forms.ComboBox()
        Me.Tab_Status = New System.Windows.Forms.TabPage()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Lbl_PartyLedger = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyLedger = New System.Windows.Forms.Button()
        Me.Grd_PartyLedger = New System.Windows.Forms.DataGridView()
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.Panel_ListFilter = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txt_Narration = New System.Windows.Forms.TextBox()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.SlcMultiCombo_PartyFind = New slcMultiCombo.slcMultiCombo()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_StatusSelectedCredits = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedDebits = New System.Windows.Forms.ToolStripLabel()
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
        Me.Tlp_2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_TransActualAmount = New System.Windows.Forms.Label()
        Me.Lbl_TransActualDate = New System.Windows.Forms.Label()
        Me.Txt_TransActualAmount = New System.Windows.Forms.TextBox()
        Me.Dt_TransActualDate = New System.Windows.Forms.DateTimePicker()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.Grd_Schedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
        Me.Tab_Status.SuspendLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Tlp_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.ToolStrip3)
        Me.Panel1.Controls.Add(Me.Grd_Schedule)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1017, 220)
        Me.Panel1.TabIndex = 13
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddJvMultipleD, Me.Tb_AddJVd, Me.Tb_DeleteJVd, Me.Tb_EditJvd})
        Me.ToolStrip3.Location = New System.Drawing.Point(6, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(102, 25)
        Me.ToolStrip3.TabIndex = 12
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'Tb_AddJvMultipleD
        '
        Me.Tb_AddJvMultipleD.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AddJvMultipleD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddJvMultipleD.ForeColor = System.Drawing.Color.Gold
        Me.Tb_AddJvMultipleD.Image = CType(resources.GetObject("Tb_AddJvMultipleD.Image"), System.Drawing.Image)
        Me.Tb_AddJvMultipleD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddJvMultipleD.Name = "Tb_AddJvMultipleD"
        Me.Tb_AddJvMultipleD.Size = New System.Drawing.Size(80, 22)
        Me.Tb_AddJvMultipleD.Text = "Add &Multiple"
        Me.Tb_AddJvMultipleD.Visible = False
        '
        'Tb_AddJVd
        '
        Me.Tb_AddJVd.BackColor = System.Drawing.Color.Gold
        Me.Tb_AddJVd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddJVd.ForeColor = System.Drawing.Color.DimGray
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
        Me.Tb_DeleteJVd.ForeColor = System.Drawing.Color.Gold
        Me.Tb_DeleteJVd.Image = CType(resources.GetObject("Tb_DeleteJVd.Image"), System.Drawing.Image)
        Me.Tb_DeleteJVd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteJVd.Name = "Tb_DeleteJVd"
        Me.Tb_DeleteJVd.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteJVd.Text = "&Delete"
        Me.Tb_DeleteJVd.Visible = False
        '
        'Tb_EditJvd
        '
        Me.Tb_EditJvd.BackColor = System.Drawing.Color.Gold
        Me.Tb_EditJvd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditJvd.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_EditJvd.Image = CType(resources.GetObject("Tb_EditJvd.Image"), System.Drawing.Image)
        Me.Tb_EditJvd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditJvd.Name = "Tb_EditJvd"
        Me.Tb_EditJvd.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditJvd.Text = "&Edit"
        Me.Tb_EditJvd.Visible = False
        '
        'Grd_Schedule
        '
        Me.Grd_Schedule.AllowUserToAddRows = False
        Me.Grd_Schedule.AllowUserToDeleteRows = False
        Me.Grd_Schedule.AllowUserToResizeColumns = False
        Me.Grd_Schedule.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_Schedule.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Schedule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Schedule.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Schedule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Schedule.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Schedule.GridColor = System.Drawing.Color.White
        Me.Grd_Schedule.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Schedule.MultiSelect = False
        Me.Grd_Schedule.Name = "Grd_Schedule"
        Me.Grd_Schedule.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Schedule.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Schedule.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Schedule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Schedule.ShowCellErrors = False
        Me.Grd_Schedule.ShowEditingIcon = False
        Me.Grd_Schedule.ShowRowErrors = False
        Me.Grd_Schedule.Size = New System.Drawing.Size(1011, 190)
        Me.Grd_Schedule.TabIndex = 11
        '
        'Txt_ScheduledAmountTotal
        '
        Me.Txt_ScheduledAmountTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_ScheduledAmountTotal.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_ScheduledAmountTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_ScheduledAmountTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ScheduledAmountTotal.ForeColor = System.Drawing.Color.White
        Me.Txt_ScheduledAmountTotal.Location = New System.Drawing.Point(1026, 120)
        Me.Txt_ScheduledAmountTotal.Name = "Txt_ScheduledAmountTotal"
        Me.Txt_ScheduledAmountTotal.ReadOnly = True
        Me.Txt_ScheduledAmountTotal.Size = New System.Drawing.Size(163, 20)
        Me.Txt_ScheduledAmountTotal.TabIndex = 17
        Me.Txt_ScheduledAmountTotal.TabStop = False
        Me.Txt_ScheduledAmountTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label2.Location = New System.Drawing.Point(1023, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 19)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Scheduled Amount Total"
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
        Me.Tab_Main.Controls.Add(Me.Tab_Status)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(54, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(2, 88)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1219, 417)
        Me.Tab_Main.TabIndex = 185
        '
        'Tab_Entry
        '
        Me.Tab_Entry.Controls.Add(Me.Tlp_2)
        Me.Tab_Entry.Controls.Add(Me.SplitContainer1)
        Me.Tab_Entry.Controls.Add(Me.Txt_VoucherId)
        Me.Tab_Entry.Controls.Add(Me.Tlp_1)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(1211, 379)
        Me.Tab_Entry.TabIndex = 0
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(15, 120)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Txt_Difference)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Txt_EntryAmountTotal)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Txt_ScheduledAmountTotal)
        Me.SplitContainer1.Size = New System.Drawing.Size(1193, 256)
        Me.SplitContainer1.SplitterDistance = 226
        Me.SplitContainer1.TabIndex = 192
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label3.Location = New System.Drawing.Point(1022, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 19)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Difference"
        '
        'Txt_Difference
        '
        Me.Txt_Difference.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Difference.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_Difference.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_Difference.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Difference.ForeColor = System.Drawing.Color.White
        Me.Txt_Difference.Location = New System.Drawing.Point(1025, 178)
        Me.Txt_Difference.Name = "Txt_Difference"
        Me.Txt_Difference.ReadOnly = True
        Me.Txt_Difference.Size = New System.Drawing.Size(163, 20)
        Me.Txt_Difference.TabIndex = 21
        Me.Txt_Difference.TabStop = False
        Me.Txt_Difference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label1.Location = New System.Drawing.Point(1023, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 19)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Entry Amount Total"
        '
        'Txt_EntryAmountTotal
        '
        Me.Txt_EntryAmountTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_EntryAmountTotal.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_EntryAmountTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_EntryAmountTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EntryAmountTotal.ForeColor = System.Drawing.Color.White
        Me.Txt_EntryAmountTotal.Location = New System.Drawing.Point(1026, 68)
        Me.Txt_EntryAmountTotal.Name = "Txt_EntryAmountTotal"
        Me.Txt_EntryAmountTotal.ReadOnly = True
        Me.Txt_EntryAmountTotal.Size = New System.Drawing.Size(163, 20)
        Me.Txt_EntryAmountTotal.TabIndex = 19
        Me.Txt_EntryAmountTotal.TabStop = False
        Me.Txt_EntryAmountTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Party, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_PartyName, 0, 1)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Voucher, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Voucher, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_VoucherType, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Cmb_VoucherType, 1, 2)
        Me.Tlp_1.Location = New System.Drawing.Point(15, 6)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 4
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(409, 104)
        Me.Tlp_1.TabIndex = 190
        '
        'SlcMultiCombo_Party
        '
        Me.SlcMultiCombo_Party.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Party.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Party.Location = New System.Drawing.Point(112, 29)
        Me.SlcMultiCombo_Party.MyId = ""
        Me.SlcMultiCombo_Party.MyText = ""
        Me.SlcMultiCombo_Party.Name = "SlcMultiCombo_Party"
        Me.SlcMultiCombo_Party.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Party.TabIndex = 0
        '
        'Lbl_PartyName
        '
        Me.Lbl_PartyName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PartyName.AutoSize = True
        Me.Lbl_PartyName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyName.Location = New System.Drawing.Point(3, 31)
        Me.Lbl_PartyName.Name = "Lbl_PartyName"
        Me.Lbl_PartyName.Size = New System.Drawing.Size(69, 15)
        Me.Lbl_PartyName.TabIndex = 194
        Me.Lbl_PartyName.Text = "Party Name"
        Me.Lbl_PartyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Voucher
        '
        Me.SlcMultiCombo_Voucher.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Voucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Voucher.Location = New System.Drawing.Point(112, 81)
        Me.SlcMultiCombo_Voucher.MyId = ""
        Me.SlcMultiCombo_Voucher.MyText = ""
        Me.SlcMultiCombo_Voucher.Name = "SlcMultiCombo_Voucher"
        Me.SlcMultiCombo_Voucher.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Voucher.TabIndex = 2
        '
        'Lbl_Voucher
        '
        Me.Lbl_Voucher.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Voucher.AutoSize = True
        Me.Lbl_Voucher.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Voucher.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Voucher.Location = New System.Drawing.Point(3, 83)
        Me.Lbl_Voucher.Name = "Lbl_Voucher"
        Me.Lbl_Voucher.Size = New System.Drawing.Size(56, 15)
        Me.Lbl_Voucher.TabIndex = 194
        Me.Lbl_Voucher.Tag = ""
        Me.Lbl_Voucher.Text = "Entry No."
        Me.Lbl_Voucher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DisplayId.BackColor = System.Drawing.Color.White
        Me.Txt_DisplayId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DisplayId.Location = New System.Drawing.Point(112, 3)
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(106, 20)
        Me.Txt_DisplayId.TabIndex = 13
        Me.Txt_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 5)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(77, 15)
        Me.Lbl_DisplayId.TabIndex = 190
        Me.Lbl_DisplayId.Text = "Schedule No."
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_VoucherType
        '
        Me.Lbl_VoucherType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_VoucherType.AutoSize = True
        Me.Lbl_VoucherType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VoucherType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_VoucherType.Location = New System.Drawing.Point(3, 57)
        Me.Lbl_VoucherType.Name = "Lbl_VoucherType"
        Me.Lbl_VoucherType.Size = New System.Drawing.Size(62, 15)
        Me.Lbl_VoucherType.TabIndex = 193
        Me.Lbl_VoucherType.Text = "Entry Type"
        Me.Lbl_VoucherType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_VoucherType
        '
        Me.Cmb_VoucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_VoucherType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_VoucherType.FormattingEnabled = True
        Me.Cmb_VoucherType.Location = New System.Drawing.Point(112, 55)
        Me.Cmb_VoucherType.Name = "Cmb_VoucherType"
        Me.Cmb_VoucherType.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_VoucherType.TabIndex = 1
        '
        'Tab_Status
        '
        Me.Tab_Status.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.Tab_Status.Controls.Add(Me.Lbl_PartyBalance)
        Me.Tab_Status.Controls.Add(Me.Lbl_PartyLedger)
        Me.Tab_Status.Controls.Add(Me.Cmd_ShowPartyLedger)
        Me.Tab_Status.Controls.Add(Me.Grd_PartyLedger)
        Me.Tab_Status.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Status.Name = "Tab_Status"
        Me.Tab_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Status.Size = New System.Drawing.Size(1211, 379)
        Me.Tab_Status.TabIndex = 1
        Me.Tab_Status.Text = "Status"
        Me.Tab_Status.UseVisualStyleBackColor = True
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(1153, 17)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(32, 30)
        Me.Cmd_PrintPartyLedger.TabIndex = 213
        Me.Cmd_PrintPartyLedger.Text = "P"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.Black
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(247, 19)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_PartyBalance.TabIndex = 212
        Me.Lbl_PartyBalance.Text = "0.00"
        '
        'Lbl_PartyLedger
        '
        Me.Lbl_PartyLedger.AutoSize = True
        Me.Lbl_PartyLedger.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyLedger.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyLedger.Location = New System.Drawing.Point(6, 19)
        Me.Lbl_PartyLedger.Name = "Lbl_PartyLedger"
        Me.Lbl_PartyLedger.Size = New System.Drawing.Size(117, 20)
        Me.Lbl_PartyLedger.TabIndex = 211
        Me.Lbl_PartyLedger.Text = "Ledger/ Balance"
        '
        'Cmd_ShowPartyLedger
        '
        Me.Cmd_ShowPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyLedger.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyLedger.Location = New System.Drawing.Point(1115, 17)
        Me.Cmd_ShowPartyLedger.Name = "Cmd_ShowPartyLedger"
        Me.Cmd_ShowPartyLedger.Size = New System.Drawing.Size(32, 30)
        Me.Cmd_ShowPartyLedger.TabIndex = 210
        Me.Cmd_ShowPartyLedger.Text = "?"
        Me.Cmd_ShowPartyLedger.UseVisualStyleBackColor = False
        '
        'Grd_PartyLedger
        '
        Me.Grd_PartyLedger.AllowUserToAddRows = False
        Me.Grd_PartyLedger.AllowUserToDeleteRows = False
        Me.Grd_PartyLedger.AllowUserToResizeColumns = False
        Me.Grd_PartyLedger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_PartyLedger.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_PartyLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyLedger.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_PartyLedger.GridColor = System.Drawing.Color.White
        Me.Grd_PartyLedger.Location = New System.Drawing.Point(6, 54)
        Me.Grd_PartyLedger.MultiSelect = False
        Me.Grd_PartyLedger.Name = "Grd_PartyLedger"
        Me.Grd_PartyLedger.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_PartyLedger.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_PartyLedger.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_PartyLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyLedger.ShowCellErrors = False
        Me.Grd_PartyLedger.ShowEditingIcon = False
        Me.Grd_PartyLedger.ShowRowErrors = False
        Me.Grd_PartyLedger.Size = New System.Drawing.Size(1199, 319)
        Me.Grd_PartyLedger.TabIndex = 209
        '
        'Tab_List
        '
        Me.Tab_List.Controls.Add(Me.Panel_ListFilter)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1211, 379)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
        Me.Tab_List.UseVisualStyleBackColor = True
        '
        'Panel_ListFilter
        '
        Me.Panel_ListFilter.Controls.Add(Me.Label20)
        Me.Panel_ListFilter.Controls.Add(Me.Label18)
        Me.Panel_ListFilter.Controls.Add(Me.Label17)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_Narration)
        Me.Panel_ListFilter.Controls.Add(Me.Cmd_ShowResults)
        Me.Panel_ListFilter.Controls.Add(Me.SlcMultiCombo_PartyFind)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Panel_ListFilter.Controls.Add(Me.Label15)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Panel_ListFilter.Location = New System.Drawing.Point(6, 5)
        Me.Panel_ListFilter.Name = "Panel_ListFilter"
        Me.Panel_ListFilter.Size = New System.Drawing.Size(581, 103)
        Me.Panel_ListFilter.TabIndex = 237
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(4, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 19)
        Me.Label20.TabIndex = 146
        Me.Label20.Text = "From #"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(4, 56)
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
        Me.Label17.Location = New System.Drawing.Point(3, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 19)
        Me.Label17.TabIndex = 149
        Me.Label17.Text = "Party"
        '
        'Txt_Narration
        '
        Me.Txt_Narration.Location = New System.Drawing.Point(87, 56)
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
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(428, 4)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(144, 32)
        Me.Cmd_ShowResults.TabIndex = 149
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'SlcMultiCombo_PartyFind
        '
        Me.SlcMultiCombo_PartyFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_PartyFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_PartyFind.Location = New System.Drawing.Point(87, 32)
        Me.SlcMultiCombo_PartyFind.MyId = ""
        Me.SlcMultiCombo_PartyFind.MyText = ""
        Me.SlcMultiCombo_PartyFind.Name = "SlcMultiCombo_PartyFind"
        Me.SlcMultiCombo_PartyFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_PartyFind.TabIndex = 145
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(87, 4)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(64, 25)
        Me.Txt_VoucherIdFrom.TabIndex = 141
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(157, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 19)
        Me.Label15.TabIndex = 151
        Me.Label15.Text = "To #"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(204, 4)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(64, 25)
        Me.Txt_VoucherIdTo.TabIndex = 142
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.ToolStripSeparator4, Me.ToolStripSeparator5, Me.Tb_StatusSelectedCredits, Me.ToolStripLabel1, Me.Tb_StatusSelectedDebits, Me.ToolStripLabel11})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 354)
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_StatusSelectedCredits
        '
        Me.Tb_StatusSelectedCredits.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelectedCredits.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedCredits.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedCredits.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tb_StatusSelectedCredits.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_StatusSelectedCredits.Image = CType(resources.GetObject("Tb_StatusSelectedCredits.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCredits.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCredits.Name = "Tb_StatusSelectedCredits"
        Me.Tb_StatusSelectedCredits.Size = New System.Drawing.Size(31, 22)
        Me.Tb_StatusSelectedCredits.Text = "0.00"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripLabel1.Image = CType(resources.GetObject("ToolStripLabel1.Image"), System.Drawing.Image)
        Me.ToolStripLabel1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(89, 22)
        Me.ToolStripLabel1.Text = "Selected Credit:"
        '
        'Tb_StatusSelectedDebits
        '
        Me.Tb_StatusSelectedDebits.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelectedDebits.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedDebits.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedDebits.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tb_StatusSelectedDebits.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_StatusSelectedDebits.Image = CType(resources.GetObject("Tb_StatusSelectedDebits.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedDebits.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedDebits.Name = "Tb_StatusSelectedDebits"
        Me.Tb_StatusSelectedDebits.Size = New System.Drawing.Size(31, 22)
        Me.Tb_StatusSelectedDebits.Text = "0.00"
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
        Me.ToolStripLabel11.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripLabel11.Text = "Selected Debit:"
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(6, 114)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1197, 234)
        Me.Grd_Results.TabIndex = 149
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1211, 379)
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1205, 373)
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
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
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
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 508)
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
        'Tlp_2
        '
        Me.Tlp_2.AutoSize = True
        Me.Tlp_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_2.ColumnCount = 2
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_2.Controls.Add(Me.Dt_TransActualDate, 1, 0)
        Me.Tlp_2.Controls.Add(Me.Txt_TransActualAmount, 1, 1)
        Me.Tlp_2.Controls.Add(Me.Lbl_TransActualAmount, 0, 1)
        Me.Tlp_2.Controls.Add(Me.Lbl_TransActualDate, 0, 0)
        Me.Tlp_2.Location = New System.Drawing.Point(428, 8)
        Me.Tlp_2.Name = "Tlp_2"
        Me.Tlp_2.RowCount = 2
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.Size = New System.Drawing.Size(409, 64)
        Me.Tlp_2.TabIndex = 193
        '
        'Lbl_TransActualAmount
        '
        Me.Lbl_TransActualAmount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TransActualAmount.AutoSize = True
        Me.Lbl_TransActualAmount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransActualAmount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TransActualAmount.Location = New System.Drawing.Point(3, 40)
        Me.Lbl_TransActualAmount.Name = "Lbl_TransActualAmount"
        Me.Lbl_TransActualAmount.Size = New System.Drawing.Size(88, 15)
        Me.Lbl_TransActualAmount.TabIndex = 194
        Me.Lbl_TransActualAmount.Text = "Actual Amount"
        Me.Lbl_TransActualAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TransActualDate
        '
        Me.Lbl_TransActualDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TransActualDate.AutoSize = True
        Me.Lbl_TransActualDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransActualDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TransActualDate.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_TransActualDate.Name = "Lbl_TransActualDate"
        Me.Lbl_TransActualDate.Size = New System.Drawing.Size(68, 15)
        Me.Lbl_TransActualDate.TabIndex = 190
        Me.Lbl_TransActualDate.Text = "Actual Date"
        Me.Lbl_TransActualDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TransActualAmount
        '
        Me.Txt_TransActualAmount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TransActualAmount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TransActualAmount.Location = New System.Drawing.Point(112, 35)
        Me.Txt_TransActualAmount.Name = "Txt_TransActualAmount"
        Me.Txt_TransActualAmount.Size = New System.Drawing.Size(109, 23)
        Me.Txt_TransActualAmount.TabIndex = 194
        '
        'Dt_TransActualDate
        '
        Me.Dt_TransActualDate.CalendarForeColor = System.Drawing.Color.MidnightBlue
        Me.Dt_TransActualDate.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_TransActualDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_TransActualDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_TransActualDate.Location = New System.Drawing.Point(112, 3)
        Me.Dt_TransActualDate.Name = "Dt_TransActualDate"
        Me.Dt_TransActualDate.Size = New System.Drawing.Size(168, 23)
        Me.Dt_TransActualDate.TabIndex = 194
        '
        'Frm_Schedule_PaymentReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1221, 538)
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
        Me.Name = "Frm_Schedule_PaymentReceipt"
        Me.Text = "Journal Voucher"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.Grd_Schedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Tab_Status.ResumeLayout(False)
        Me.Tab_Status.PerformLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.Tlp_2.ResumeLayout(False)
        Me.Tlp_2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
