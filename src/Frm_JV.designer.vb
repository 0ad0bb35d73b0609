Partial Class Frm_JV
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_JV))
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddJVd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteJVd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditJvd = New System.Windows.Forms.ToolStripButton()
        Me.Grd_JV = New System.Windows.Forms.DataGridView()
        Me.Txt_CreditTotal = New System.Windows.Forms.TextBox()
        Me.Txt_DebitTotal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Difference = New System.Windows.Forms.TextBox()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.Tb_ConvertToAnotherVoucherType = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel_Settlement = New System.Windows.Forms.Panel()
        Me.Grd_Settlement = New System.Windows.Forms.DataGridView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddSettlementd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteSettlementd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditSettlementd = New System.Windows.Forms.ToolStripButton()
        Me.Txt_VoucherId = New System.Windows.Forms.TextBox()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_MontlyDisplayId = New System.Windows.Forms.Panel()
        Me.Txt_VoucherPrefix = New System.Windows.Forms.Label()
        Me.Txt_VoucherSuffix = New System.Windows.Forms.Label()
        Me.Txt_VoucherMonth = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Dt_Voucher = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_Description = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Tab_Status = New System.Windows.Forms.TabPage()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Lbl_PartyLedger = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyLedger = New System.Windows.Forms.Button()
        Me.Grd_PartyLedger = New System.Windows.Forms.DataGridView()
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.Panel_ChangeAccount = New System.Windows.Forms.Panel()
        Me.Lbl_ChangeAccount = New System.Windows.Forms.Label()
        Me.Tb_ChangeAccount = New System.Windows.Forms.ToolStrip()
        Me.Tb_ChangeAccountCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ChangeAccountOK = New System.Windows.Forms.ToolStripButton()
        Me.SlcMultiCombo_ChangeAccount = New slcMultiCombo.slcMultiCombo()
        Me.Panel_ChangeTag = New System.Windows.Forms.Panel()
        Me.Cmb_ChangeTag = New System.Windows.Forms.ComboBox()
        Me.Lbl_ChangeTag = New System.Windows.Forms.Label()
        Me.Tb_ChangeTag = New System.Windows.Forms.ToolStrip()
        Me.Tb_ChangeTagCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ChangeTagOK = New System.Windows.Forms.ToolStripButton()
        Me.Panel_ListFilter = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_DisplayIdFrom = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_DisplayIdTo = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_TagFind = New slcMultiCombo.slcMultiCombo()
        Me.Cmd_PrintResults = New System.Windows.Forms.Button()
        Me.Lbl_TagFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LetterheadFind = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_LetterheadFind = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_RepFind = New slcMultiCombo.slcMultiCombo()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Lbl_RepFind = New System.Windows.Forms.Label()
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
        Me.Panel_ChangeRep = New System.Windows.Forms.Panel()
        Me.Lbl_ChangeRep = New System.Windows.Forms.Label()
        Me.Tb_ChangeRep = New System.Windows.Forms.ToolStrip()
        Me.Tb_ChangeRepCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ChangeRepOK = New System.Windows.Forms.ToolStripButton()
        Me.SlcMultiCombo_ChangeRep = New slcMultiCombo.slcMultiCombo()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionChangeAccount = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionChangeTag = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionApproveSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionChangeRep = New System.Windows.Forms.ToolStripButton()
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
        Me.Lbl_StatusFooter = New System.Windows.Forms.Label()
        Me.Lbl_FindApproved = New System.Windows.Forms.Label()
        Me.Cmb_FindApproved = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.Grd_JV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel_Settlement.SuspendLayout()
        CType(Me.Grd_Settlement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
        Me.Panel_MontlyDisplayId.SuspendLayout()
        Me.Tab_Status.SuspendLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_List.SuspendLayout()
        Me.Panel_ChangeAccount.SuspendLayout()
        Me.Tb_ChangeAccount.SuspendLayout()
        Me.Panel_ChangeTag.SuspendLayout()
        Me.Tb_ChangeTag.SuspendLayout()
        Me.Panel_ListFilter.SuspendLayout()
        Me.Panel_ChangeRep.SuspendLayout()
        Me.Tb_ChangeRep.SuspendLayout()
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
        Me.Panel1.Controls.Add(Me.ToolStrip3)
        Me.Panel1.Controls.Add(Me.Grd_JV)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1017, 160)
        Me.Panel1.TabIndex = 13
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddJVd, Me.Tb_DeleteJVd, Me.Tb_EditJvd})
        Me.ToolStrip3.Location = New System.Drawing.Point(6, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(102, 25)
        Me.ToolStrip3.TabIndex = 12
        Me.ToolStrip3.Text = "ToolStrip3"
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
        Me.Tb_DeleteJVd.BackColor = System.Drawing.Color.Gold
        Me.Tb_DeleteJVd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteJVd.ForeColor = System.Drawing.Color.DimGray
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
        'Grd_JV
        '
        Me.Grd_JV.AllowUserToAddRows = False
        Me.Grd_JV.AllowUserToDeleteRows = False
        Me.Grd_JV.AllowUserToResizeColumns = False
        Me.Grd_JV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_JV.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_JV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_JV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.Grd_JV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_JV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_JV.GridColor = System.Drawing.Color.White
        Me.Grd_JV.Location = New System.Drawing.Point(3, 28)
        Me.Grd_JV.MultiSelect = False
        Me.Grd_JV.Name = "Grd_JV"
        Me.Grd_JV.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_JV.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_JV.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.Grd_JV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_JV.ShowCellErrors = False
        Me.Grd_JV.ShowEditingIcon = False
        Me.Grd_JV.ShowRowErrors = False
        Me.Grd_JV.Size = New System.Drawing.Size(1011, 129)
        Me.Grd_JV.TabIndex = 11
        '
        'Txt_CreditTotal
        '
        Me.Txt_CreditTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_CreditTotal.BackColor = System.Drawing.Color.Crimson
        Me.Txt_CreditTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_CreditTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CreditTotal.Location = New System.Drawing.Point(1026, 86)
        Me.Txt_CreditTotal.Name = "Txt_CreditTotal"
        Me.Txt_CreditTotal.Size = New System.Drawing.Size(163, 20)
        Me.Txt_CreditTotal.TabIndex = 16
        Me.Txt_CreditTotal.TabStop = False
        Me.Txt_CreditTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_DebitTotal
        '
        Me.Txt_DebitTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DebitTotal.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_DebitTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_DebitTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DebitTotal.Location = New System.Drawing.Point(1026, 41)
        Me.Txt_DebitTotal.Name = "Txt_DebitTotal"
        Me.Txt_DebitTotal.Size = New System.Drawing.Size(163, 20)
        Me.Txt_DebitTotal.TabIndex = 17
        Me.Txt_DebitTotal.TabStop = False
        Me.Txt_DebitTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label2.Location = New System.Drawing.Point(1023, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 19)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Total of Debit"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(1023, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 19)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Difference"
        '
        'Txt_Difference
        '
        Me.Txt_Difference.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Difference.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_Difference.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_Difference.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Difference.Location = New System.Drawing.Point(1026, 140)
        Me.Txt_Difference.Name = "Txt_Difference"
        Me.Txt_Difference.Size = New System.Drawing.Size(163, 20)
        Me.Txt_Difference.TabIndex = 19
        Me.Txt_Difference.TabStop = False
        Me.Txt_Difference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Tab_Main.Size = New System.Drawing.Size(1219, 474)
        Me.Tab_Main.TabIndex = 185
        '
        'Tab_Entry
        '
        Me.Tab_Entry.Controls.Add(Me.ToolStrip5)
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
        'ToolStrip5
        '
        Me.ToolStrip5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip5.BackColor = System.Drawing.Color.White
        Me.ToolStrip5.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ConvertToAnotherVoucherType})
        Me.ToolStrip5.Location = New System.Drawing.Point(908, 3)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip5.Size = New System.Drawing.Size(219, 39)
        Me.ToolStrip5.TabIndex = 13066
        Me.ToolStrip5.Text = "ToolStrip1"
        '
        'Tb_ConvertToAnotherVoucherType
        '
        Me.Tb_ConvertToAnotherVoucherType.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ConvertToAnotherVoucherType.BackColor = System.Drawing.Color.Navy
        Me.Tb_ConvertToAnotherVoucherType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ConvertToAnotherVoucherType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem})
        Me.Tb_ConvertToAnotherVoucherType.ForeColor = System.Drawing.Color.White
        Me.Tb_ConvertToAnotherVoucherType.Image = CType(resources.GetObject("Tb_ConvertToAnotherVoucherType.Image"), System.Drawing.Image)
        Me.Tb_ConvertToAnotherVoucherType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ConvertToAnotherVoucherType.Name = "Tb_ConvertToAnotherVoucherType"
        Me.Tb_ConvertToAnotherVoucherType.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_ConvertToAnotherVoucherType.Size = New System.Drawing.Size(213, 32)
        Me.Tb_ConvertToAnotherVoucherType.Text = "Convert to Another Voucher"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(105, 24)
        Me.NewToolStripMenuItem.Text = "new"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(15, 128)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Txt_Difference)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Txt_CreditTotal)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Txt_DebitTotal)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel_Settlement)
        Me.SplitContainer1.Size = New System.Drawing.Size(1193, 305)
        Me.SplitContainer1.SplitterDistance = 166
        Me.SplitContainer1.TabIndex = 192
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Crimson
        Me.Label21.Location = New System.Drawing.Point(1023, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 19)
        Me.Label21.TabIndex = 185
        Me.Label21.Text = "Total of Credit"
        '
        'Panel_Settlement
        '
        Me.Panel_Settlement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Settlement.Controls.Add(Me.Grd_Settlement)
        Me.Panel_Settlement.Controls.Add(Me.ToolStrip2)
        Me.Panel_Settlement.Location = New System.Drawing.Point(5, 3)
        Me.Panel_Settlement.Name = "Panel_Settlement"
        Me.Panel_Settlement.Size = New System.Drawing.Size(1184, 129)
        Me.Panel_Settlement.TabIndex = 191
        '
        'Grd_Settlement
        '
        Me.Grd_Settlement.AllowUserToAddRows = False
        Me.Grd_Settlement.AllowUserToDeleteRows = False
        Me.Grd_Settlement.AllowUserToResizeColumns = False
        Me.Grd_Settlement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_Settlement.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Settlement.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Settlement.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.Grd_Settlement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Settlement.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Settlement.GridColor = System.Drawing.Color.White
        Me.Grd_Settlement.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Settlement.MultiSelect = False
        Me.Grd_Settlement.Name = "Grd_Settlement"
        Me.Grd_Settlement.ReadOnly = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Settlement.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Settlement.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.Grd_Settlement.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Settlement.ShowCellErrors = False
        Me.Grd_Settlement.ShowEditingIcon = False
        Me.Grd_Settlement.ShowRowErrors = False
        Me.Grd_Settlement.Size = New System.Drawing.Size(1006, 98)
        Me.Grd_Settlement.TabIndex = 10
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddSettlementd, Me.Tb_DeleteSettlementd, Me.Tb_EditSettlementd})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(102, 25)
        Me.ToolStrip2.TabIndex = 9
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Tb_AddSettlementd
        '
        Me.Tb_AddSettlementd.BackColor = System.Drawing.Color.Gold
        Me.Tb_AddSettlementd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddSettlementd.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_AddSettlementd.Image = CType(resources.GetObject("Tb_AddSettlementd.Image"), System.Drawing.Image)
        Me.Tb_AddSettlementd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddSettlementd.Name = "Tb_AddSettlementd"
        Me.Tb_AddSettlementd.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddSettlementd.Text = "Add"
        Me.Tb_AddSettlementd.Visible = False
        '
        'Tb_DeleteSettlementd
        '
        Me.Tb_DeleteSettlementd.BackColor = System.Drawing.Color.Gold
        Me.Tb_DeleteSettlementd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteSettlementd.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteSettlementd.Image = CType(resources.GetObject("Tb_DeleteSettlementd.Image"), System.Drawing.Image)
        Me.Tb_DeleteSettlementd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteSettlementd.Name = "Tb_DeleteSettlementd"
        Me.Tb_DeleteSettlementd.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteSettlementd.Text = "Delete"
        Me.Tb_DeleteSettlementd.Visible = False
        '
        'Tb_EditSettlementd
        '
        Me.Tb_EditSettlementd.BackColor = System.Drawing.Color.Gold
        Me.Tb_EditSettlementd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditSettlementd.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_EditSettlementd.Image = CType(resources.GetObject("Tb_EditSettlementd.Image"), System.Drawing.Image)
        Me.Tb_EditSettlementd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditSettlementd.Name = "Tb_EditSettlementd"
        Me.Tb_EditSettlementd.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditSettlementd.Text = "Edit"
        Me.Tb_EditSettlementd.Visible = False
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
        Me.Tlp_1.Controls.Add(Me.Panel_MontlyDisplayId, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Label5, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Dt_Voucher, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Label4, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_Description, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Label22, 0, 3)
        Me.Tlp_1.Location = New System.Drawing.Point(15, 6)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 4
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(783, 116)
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
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(35, 20)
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
        'Panel_MontlyDisplayId
        '
        Me.Panel_MontlyDisplayId.Controls.Add(Me.Txt_VoucherPrefix)
        Me.Panel_MontlyDisplayId.Controls.Add(Me.Txt_VoucherSuffix)
        Me.Panel_MontlyDisplayId.Controls.Add(Me.Txt_VoucherMonth)
        Me.Panel_MontlyDisplayId.Location = New System.Drawing.Point(112, 29)
        Me.Panel_MontlyDisplayId.Name = "Panel_MontlyDisplayId"
        Me.Panel_MontlyDisplayId.Size = New System.Drawing.Size(168, 20)
        Me.Panel_MontlyDisplayId.TabIndex = 190
        '
        'Txt_VoucherPrefix
        '
        Me.Txt_VoucherPrefix.BackColor = System.Drawing.Color.White
        Me.Txt_VoucherPrefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherPrefix.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherPrefix.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherPrefix.Location = New System.Drawing.Point(0, 0)
        Me.Txt_VoucherPrefix.Name = "Txt_VoucherPrefix"
        Me.Txt_VoucherPrefix.Size = New System.Drawing.Size(35, 20)
        Me.Txt_VoucherPrefix.TabIndex = 12
        Me.Txt_VoucherPrefix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_VoucherSuffix
        '
        Me.Txt_VoucherSuffix.BackColor = System.Drawing.Color.White
        Me.Txt_VoucherSuffix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherSuffix.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherSuffix.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherSuffix.Location = New System.Drawing.Point(82, 0)
        Me.Txt_VoucherSuffix.Name = "Txt_VoucherSuffix"
        Me.Txt_VoucherSuffix.Size = New System.Drawing.Size(83, 20)
        Me.Txt_VoucherSuffix.TabIndex = 14
        Me.Txt_VoucherSuffix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_VoucherMonth
        '
        Me.Txt_VoucherMonth.BackColor = System.Drawing.Color.White
        Me.Txt_VoucherMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherMonth.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherMonth.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherMonth.Location = New System.Drawing.Point(41, 0)
        Me.Txt_VoucherMonth.Name = "Txt_VoucherMonth"
        Me.Txt_VoucherMonth.Size = New System.Drawing.Size(35, 20)
        Me.Txt_VoucherMonth.TabIndex = 13
        Me.Txt_VoucherMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Date"
        '
        'Dt_Voucher
        '
        Me.Dt_Voucher.CalendarForeColor = System.Drawing.Color.MidnightBlue
        Me.Dt_Voucher.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Voucher.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Voucher.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Voucher.Location = New System.Drawing.Point(112, 55)
        Me.Dt_Voucher.Name = "Dt_Voucher"
        Me.Dt_Voucher.Size = New System.Drawing.Size(168, 23)
        Me.Dt_Voucher.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Voucher No."
        '
        'Txt_Description
        '
        Me.Txt_Description.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Description.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Description.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Description.Location = New System.Drawing.Point(112, 81)
        Me.Txt_Description.Name = "Txt_Description"
        Me.Txt_Description.Size = New System.Drawing.Size(668, 23)
        Me.Txt_Description.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(3, 78)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 15)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Description"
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
        Me.Tab_Status.Size = New System.Drawing.Size(1211, 436)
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
        Me.Grd_PartyLedger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_PartyLedger.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_PartyLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyLedger.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_PartyLedger.GridColor = System.Drawing.Color.White
        Me.Grd_PartyLedger.Location = New System.Drawing.Point(6, 54)
        Me.Grd_PartyLedger.MultiSelect = False
        Me.Grd_PartyLedger.Name = "Grd_PartyLedger"
        Me.Grd_PartyLedger.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_PartyLedger.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_PartyLedger.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_PartyLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyLedger.ShowCellErrors = False
        Me.Grd_PartyLedger.ShowEditingIcon = False
        Me.Grd_PartyLedger.ShowRowErrors = False
        Me.Grd_PartyLedger.Size = New System.Drawing.Size(1199, 319)
        Me.Grd_PartyLedger.TabIndex = 209
        '
        'Tab_List
        '
        Me.Tab_List.Controls.Add(Me.Panel_ChangeAccount)
        Me.Tab_List.Controls.Add(Me.Panel_ChangeTag)
        Me.Tab_List.Controls.Add(Me.Panel_ListFilter)
        Me.Tab_List.Controls.Add(Me.Panel_ChangeRep)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1211, 436)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
        Me.Tab_List.UseVisualStyleBackColor = True
        '
        'Panel_ChangeAccount
        '
        Me.Panel_ChangeAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ChangeAccount.Controls.Add(Me.Lbl_ChangeAccount)
        Me.Panel_ChangeAccount.Controls.Add(Me.Tb_ChangeAccount)
        Me.Panel_ChangeAccount.Controls.Add(Me.SlcMultiCombo_ChangeAccount)
        Me.Panel_ChangeAccount.Location = New System.Drawing.Point(682, 145)
        Me.Panel_ChangeAccount.Name = "Panel_ChangeAccount"
        Me.Panel_ChangeAccount.Size = New System.Drawing.Size(302, 88)
        Me.Panel_ChangeAccount.TabIndex = 241
        Me.Panel_ChangeAccount.Visible = False
        '
        'Lbl_ChangeAccount
        '
        Me.Lbl_ChangeAccount.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ChangeAccount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChangeAccount.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ChangeAccount.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_ChangeAccount.Name = "Lbl_ChangeAccount"
        Me.Lbl_ChangeAccount.Size = New System.Drawing.Size(302, 20)
        Me.Lbl_ChangeAccount.TabIndex = 193
        Me.Lbl_ChangeAccount.Text = "Select New"
        Me.Lbl_ChangeAccount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_ChangeAccount
        '
        Me.Tb_ChangeAccount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ChangeAccount.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ChangeAccount.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ChangeAccountCancel, Me.Tb_ChangeAccountOK})
        Me.Tb_ChangeAccount.Location = New System.Drawing.Point(0, 59)
        Me.Tb_ChangeAccount.Name = "Tb_ChangeAccount"
        Me.Tb_ChangeAccount.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ChangeAccount.Size = New System.Drawing.Size(300, 27)
        Me.Tb_ChangeAccount.TabIndex = 189
        Me.Tb_ChangeAccount.Text = "ToolStrip2"
        '
        'Tb_ChangeAccountCancel
        '
        Me.Tb_ChangeAccountCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeAccountCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ChangeAccountCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeAccountCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeAccountCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeAccountCancel.Image = CType(resources.GetObject("Tb_ChangeAccountCancel.Image"), System.Drawing.Image)
        Me.Tb_ChangeAccountCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeAccountCancel.Name = "Tb_ChangeAccountCancel"
        Me.Tb_ChangeAccountCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ChangeAccountCancel.Text = "Cance&l"
        '
        'Tb_ChangeAccountOK
        '
        Me.Tb_ChangeAccountOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeAccountOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ChangeAccountOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeAccountOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeAccountOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeAccountOK.Image = CType(resources.GetObject("Tb_ChangeAccountOK.Image"), System.Drawing.Image)
        Me.Tb_ChangeAccountOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeAccountOK.Name = "Tb_ChangeAccountOK"
        Me.Tb_ChangeAccountOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ChangeAccountOK.Text = "&Ok"
        '
        'SlcMultiCombo_ChangeAccount
        '
        Me.SlcMultiCombo_ChangeAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ChangeAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ChangeAccount.Location = New System.Drawing.Point(6, 29)
        Me.SlcMultiCombo_ChangeAccount.MyId = ""
        Me.SlcMultiCombo_ChangeAccount.MyText = ""
        Me.SlcMultiCombo_ChangeAccount.Name = "SlcMultiCombo_ChangeAccount"
        Me.SlcMultiCombo_ChangeAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ChangeAccount.TabIndex = 21
        '
        'Panel_ChangeTag
        '
        Me.Panel_ChangeTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ChangeTag.Controls.Add(Me.Cmb_ChangeTag)
        Me.Panel_ChangeTag.Controls.Add(Me.Lbl_ChangeTag)
        Me.Panel_ChangeTag.Controls.Add(Me.Tb_ChangeTag)
        Me.Panel_ChangeTag.Location = New System.Drawing.Point(343, 239)
        Me.Panel_ChangeTag.Name = "Panel_ChangeTag"
        Me.Panel_ChangeTag.Size = New System.Drawing.Size(298, 88)
        Me.Panel_ChangeTag.TabIndex = 240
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
        'Panel_ListFilter
        '
        Me.Panel_ListFilter.Controls.Add(Me.Lbl_FindApproved)
        Me.Panel_ListFilter.Controls.Add(Me.Cmb_FindApproved)
        Me.Panel_ListFilter.Controls.Add(Me.Label8)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_DisplayIdFrom)
        Me.Panel_ListFilter.Controls.Add(Me.Label12)
        Me.Panel_ListFilter.Controls.Add(Me.Txt_DisplayIdTo)
        Me.Panel_ListFilter.Controls.Add(Me.SlcMultiCombo_TagFind)
        Me.Panel_ListFilter.Controls.Add(Me.Cmd_PrintResults)
        Me.Panel_ListFilter.Controls.Add(Me.Lbl_TagFind)
        Me.Panel_ListFilter.Controls.Add(Me.SlcMultiCombo_LetterheadFind)
        Me.Panel_ListFilter.Controls.Add(Me.Lbl_LetterheadFind)
        Me.Panel_ListFilter.Controls.Add(Me.Label9)
        Me.Panel_ListFilter.Controls.Add(Me.Label20)
        Me.Panel_ListFilter.Controls.Add(Me.Label18)
        Me.Panel_ListFilter.Controls.Add(Me.SlcMultiCombo_RepFind)
        Me.Panel_ListFilter.Controls.Add(Me.Label17)
        Me.Panel_ListFilter.Controls.Add(Me.Lbl_RepFind)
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
        'SlcMultiCombo_TagFind
        '
        Me.SlcMultiCombo_TagFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_TagFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_TagFind.Location = New System.Drawing.Point(475, 86)
        Me.SlcMultiCombo_TagFind.MyId = ""
        Me.SlcMultiCombo_TagFind.MyText = ""
        Me.SlcMultiCombo_TagFind.Name = "SlcMultiCombo_TagFind"
        Me.SlcMultiCombo_TagFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_TagFind.TabIndex = 173
        '
        'Cmd_PrintResults
        '
        Me.Cmd_PrintResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintResults.AutoSize = True
        Me.Cmd_PrintResults.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_PrintResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintResults.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintResults.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PrintResults.Location = New System.Drawing.Point(760, 42)
        Me.Cmd_PrintResults.Name = "Cmd_PrintResults"
        Me.Cmd_PrintResults.Size = New System.Drawing.Size(144, 32)
        Me.Cmd_PrintResults.TabIndex = 150
        Me.Cmd_PrintResults.Text = "Print Results"
        Me.Cmd_PrintResults.UseVisualStyleBackColor = False
        '
        'Lbl_TagFind
        '
        Me.Lbl_TagFind.AutoSize = True
        Me.Lbl_TagFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TagFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TagFind.Location = New System.Drawing.Point(428, 86)
        Me.Lbl_TagFind.Name = "Lbl_TagFind"
        Me.Lbl_TagFind.Size = New System.Drawing.Size(29, 19)
        Me.Lbl_TagFind.TabIndex = 174
        Me.Lbl_TagFind.Text = "Tag"
        '
        'SlcMultiCombo_LetterheadFind
        '
        Me.SlcMultiCombo_LetterheadFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LetterheadFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LetterheadFind.Location = New System.Drawing.Point(475, 134)
        Me.SlcMultiCombo_LetterheadFind.MyId = ""
        Me.SlcMultiCombo_LetterheadFind.MyText = ""
        Me.SlcMultiCombo_LetterheadFind.Name = "SlcMultiCombo_LetterheadFind"
        Me.SlcMultiCombo_LetterheadFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LetterheadFind.TabIndex = 148
        '
        'Lbl_LetterheadFind
        '
        Me.Lbl_LetterheadFind.AutoSize = True
        Me.Lbl_LetterheadFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LetterheadFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LetterheadFind.Location = New System.Drawing.Point(428, 134)
        Me.Lbl_LetterheadFind.Name = "Lbl_LetterheadFind"
        Me.Lbl_LetterheadFind.Size = New System.Drawing.Size(41, 19)
        Me.Lbl_LetterheadFind.TabIndex = 167
        Me.Lbl_LetterheadFind.Text = "Head"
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
        'SlcMultiCombo_RepFind
        '
        Me.SlcMultiCombo_RepFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_RepFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_RepFind.Location = New System.Drawing.Point(475, 111)
        Me.SlcMultiCombo_RepFind.MyId = ""
        Me.SlcMultiCombo_RepFind.MyText = ""
        Me.SlcMultiCombo_RepFind.Name = "SlcMultiCombo_RepFind"
        Me.SlcMultiCombo_RepFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_RepFind.TabIndex = 147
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
        'Lbl_RepFind
        '
        Me.Lbl_RepFind.AutoSize = True
        Me.Lbl_RepFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_RepFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RepFind.Location = New System.Drawing.Point(428, 112)
        Me.Lbl_RepFind.Name = "Lbl_RepFind"
        Me.Lbl_RepFind.Size = New System.Drawing.Size(35, 19)
        Me.Lbl_RepFind.TabIndex = 165
        Me.Lbl_RepFind.Text = "Rep."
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
        Me.Cmd_ShowResults.Text = "&Show Results"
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
        'Panel_ChangeRep
        '
        Me.Panel_ChangeRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ChangeRep.Controls.Add(Me.Lbl_ChangeRep)
        Me.Panel_ChangeRep.Controls.Add(Me.Tb_ChangeRep)
        Me.Panel_ChangeRep.Controls.Add(Me.SlcMultiCombo_ChangeRep)
        Me.Panel_ChangeRep.Location = New System.Drawing.Point(339, 145)
        Me.Panel_ChangeRep.Name = "Panel_ChangeRep"
        Me.Panel_ChangeRep.Size = New System.Drawing.Size(302, 88)
        Me.Panel_ChangeRep.TabIndex = 236
        Me.Panel_ChangeRep.Visible = False
        '
        'Lbl_ChangeRep
        '
        Me.Lbl_ChangeRep.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ChangeRep.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChangeRep.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ChangeRep.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_ChangeRep.Name = "Lbl_ChangeRep"
        Me.Lbl_ChangeRep.Size = New System.Drawing.Size(302, 20)
        Me.Lbl_ChangeRep.TabIndex = 193
        Me.Lbl_ChangeRep.Text = "Select New"
        Me.Lbl_ChangeRep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_ChangeRep
        '
        Me.Tb_ChangeRep.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ChangeRep.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ChangeRep.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ChangeRepCancel, Me.Tb_ChangeRepOK})
        Me.Tb_ChangeRep.Location = New System.Drawing.Point(0, 59)
        Me.Tb_ChangeRep.Name = "Tb_ChangeRep"
        Me.Tb_ChangeRep.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ChangeRep.Size = New System.Drawing.Size(300, 27)
        Me.Tb_ChangeRep.TabIndex = 189
        Me.Tb_ChangeRep.Text = "ToolStrip2"
        '
        'Tb_ChangeRepCancel
        '
        Me.Tb_ChangeRepCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeRepCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ChangeRepCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeRepCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeRepCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeRepCancel.Image = CType(resources.GetObject("Tb_ChangeRepCancel.Image"), System.Drawing.Image)
        Me.Tb_ChangeRepCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeRepCancel.Name = "Tb_ChangeRepCancel"
        Me.Tb_ChangeRepCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ChangeRepCancel.Text = "Cance&l"
        '
        'Tb_ChangeRepOK
        '
        Me.Tb_ChangeRepOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeRepOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ChangeRepOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeRepOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeRepOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeRepOK.Image = CType(resources.GetObject("Tb_ChangeRepOK.Image"), System.Drawing.Image)
        Me.Tb_ChangeRepOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeRepOK.Name = "Tb_ChangeRepOK"
        Me.Tb_ChangeRepOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ChangeRepOK.Text = "&Ok"
        '
        'SlcMultiCombo_ChangeRep
        '
        Me.SlcMultiCombo_ChangeRep.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ChangeRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ChangeRep.Location = New System.Drawing.Point(6, 29)
        Me.SlcMultiCombo_ChangeRep.MyId = ""
        Me.SlcMultiCombo_ChangeRep.MyText = ""
        Me.SlcMultiCombo_ChangeRep.Name = "SlcMultiCombo_ChangeRep"
        Me.SlcMultiCombo_ChangeRep.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ChangeRep.TabIndex = 21
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.Tb_ActionDeleteSelected, Me.Tb_ActionChangeAccount, Me.Tb_ActionChangeTag, Me.Tb_ActionApproveSelected, Me.Tb_ActionChangeRep, Me.ToolStripSeparator4, Me.ToolStripSeparator5, Me.Tb_StatusSelectedCredits, Me.ToolStripLabel1, Me.Tb_StatusSelectedDebits, Me.ToolStripLabel11})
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
        'Tb_ActionDeleteSelected
        '
        Me.Tb_ActionDeleteSelected.AutoToolTip = False
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.Firebrick
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(90, 22)
        Me.Tb_ActionDeleteSelected.Text = "Delete Selected"
        '
        'Tb_ActionChangeAccount
        '
        Me.Tb_ActionChangeAccount.AutoToolTip = False
        Me.Tb_ActionChangeAccount.BackColor = System.Drawing.Color.SaddleBrown
        Me.Tb_ActionChangeAccount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeAccount.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeAccount.Image = CType(resources.GetObject("Tb_ActionChangeAccount.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeAccount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeAccount.Name = "Tb_ActionChangeAccount"
        Me.Tb_ActionChangeAccount.Size = New System.Drawing.Size(136, 22)
        Me.Tb_ActionChangeAccount.Text = "Chnge Account Selected"
        '
        'Tb_ActionChangeTag
        '
        Me.Tb_ActionChangeTag.AutoToolTip = False
        Me.Tb_ActionChangeTag.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ActionChangeTag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeTag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeTag.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeTag.Image = CType(resources.GetObject("Tb_ActionChangeTag.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeTag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeTag.Name = "Tb_ActionChangeTag"
        Me.Tb_ActionChangeTag.Size = New System.Drawing.Size(112, 22)
        Me.Tb_ActionChangeTag.Text = "Chnge Tag Selected"
        '
        'Tb_ActionApproveSelected
        '
        Me.Tb_ActionApproveSelected.AutoToolTip = False
        Me.Tb_ActionApproveSelected.BackColor = System.Drawing.Color.Gold
        Me.Tb_ActionApproveSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionApproveSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionApproveSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionApproveSelected.Image = CType(resources.GetObject("Tb_ActionApproveSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionApproveSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionApproveSelected.Name = "Tb_ActionApproveSelected"
        Me.Tb_ActionApproveSelected.Size = New System.Drawing.Size(100, 22)
        Me.Tb_ActionApproveSelected.Text = "Approve Selected"
        '
        'Tb_ActionChangeRep
        '
        Me.Tb_ActionChangeRep.AutoToolTip = False
        Me.Tb_ActionChangeRep.BackColor = System.Drawing.Color.ForestGreen
        Me.Tb_ActionChangeRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeRep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeRep.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeRep.Image = CType(resources.GetObject("Tb_ActionChangeRep.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeRep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeRep.Name = "Tb_ActionChangeRep"
        Me.Tb_ActionChangeRep.Size = New System.Drawing.Size(114, 22)
        Me.Tb_ActionChangeRep.Text = "Chnge Rep Selected"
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
        Me.Grd_Results.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        'Lbl_StatusFooter
        '
        Me.Lbl_StatusFooter.BackColor = System.Drawing.Color.DeepPink
        Me.Lbl_StatusFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Lbl_StatusFooter.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_StatusFooter.ForeColor = System.Drawing.Color.White
        Me.Lbl_StatusFooter.Location = New System.Drawing.Point(0, 531)
        Me.Lbl_StatusFooter.Name = "Lbl_StatusFooter"
        Me.Lbl_StatusFooter.Size = New System.Drawing.Size(1221, 34)
        Me.Lbl_StatusFooter.TabIndex = 13067
        Me.Lbl_StatusFooter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_StatusFooter.Visible = False
        '
        'Lbl_FindApproved
        '
        Me.Lbl_FindApproved.AutoSize = True
        Me.Lbl_FindApproved.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FindApproved.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FindApproved.Location = New System.Drawing.Point(566, 59)
        Me.Lbl_FindApproved.Name = "Lbl_FindApproved"
        Me.Lbl_FindApproved.Size = New System.Drawing.Size(69, 19)
        Me.Lbl_FindApproved.TabIndex = 198
        Me.Lbl_FindApproved.Text = "Approved"
        '
        'Cmb_FindApproved
        '
        Me.Cmb_FindApproved.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FindApproved.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FindApproved.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FindApproved.FormattingEnabled = True
        Me.Cmb_FindApproved.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_FindApproved.Location = New System.Drawing.Point(638, 58)
        Me.Cmb_FindApproved.Name = "Cmb_FindApproved"
        Me.Cmb_FindApproved.Size = New System.Drawing.Size(112, 23)
        Me.Cmb_FindApproved.TabIndex = 197
        '
        'Frm_JV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1221, 595)
        Me.Controls.Add(Me.Lbl_StatusFooter)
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
        Me.Name = "Frm_JV"
        Me.Text = "Journal Voucher"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.Grd_JV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel_Settlement.ResumeLayout(False)
        Me.Panel_Settlement.PerformLayout()
        CType(Me.Grd_Settlement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Panel_MontlyDisplayId.ResumeLayout(False)
        Me.Tab_Status.ResumeLayout(False)
        Me.Tab_Status.PerformLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_List.ResumeLayout(False)
        Me.Tab_List.PerformLayout()
        Me.Panel_ChangeAccount.ResumeLayout(False)
        Me.Panel_ChangeAccount.PerformLayout()
        Me.Tb_ChangeAccount.ResumeLayout(False)
        Me.Tb_ChangeAccount.PerformLayout()
        Me.Panel_ChangeTag.ResumeLayout(False)
        Me.Panel_ChangeTag.PerformLayout()
        Me.Tb_ChangeTag.ResumeLayout(False)
        Me.Tb_ChangeTag.PerformLayout()
        Me.Panel_ListFilter.ResumeLayout(False)
        Me.Panel_ListFilter.PerformLayout()
        Me.Panel_ChangeRep.ResumeLayout(False)
        Me.Panel_ChangeRep.PerformLayout()
        Me.Tb_ChangeRep.ResumeLayout(False)
        Me.Tb_ChangeRep.PerformLayout()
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
