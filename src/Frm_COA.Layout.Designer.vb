' The layout of Frm_COA: the controls its code uses (declared in Frm_COA.designer.vb), laid out
' in the style of Frm_CustomerTypes: company and year at the top, the account tree on the left and
' the account's details, opening lines and party history on the right.
Partial Class Frm_COA

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Cmd_Refresh = New System.Windows.Forms.Button()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.tb_FilterTxt = New System.Windows.Forms.ToolStripTextBox()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.Tvw_COA = New System.Windows.Forms.TreeView()
        Me.Flp1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel_OB = New System.Windows.Forms.Panel()
        Me.Tb_OpenBal = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddCoaOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditCoaOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteCoaOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Grd_CoaOpening = New System.Windows.Forms.DataGridView()
        Me.Lbl_PartyHistory = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyHistory = New System.Windows.Forms.Button()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Grd_PartyHistory = New System.Windows.Forms.DataGridView()
        Me.Tlp_AccountPath = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_AccountPath = New System.Windows.Forms.TextBox()
        Me.Tlp_CoaId = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_CoaId = New System.Windows.Forms.Label()
        Me.Tlp_CoaName = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_CoaName = New System.Windows.Forms.TextBox()
        Me.Tlp_CoaName_audit = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_CoaName_audit = New System.Windows.Forms.Label()
        Me.Txt_CoaName_audit = New System.Windows.Forms.TextBox()
        Me.Tlp_CoaName_Urdu = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_coaname_urdu = New System.Windows.Forms.Label()
        Me.Txt_CoaName_Urdu = New System.Windows.Forms.TextBox()
        Me.Tlp_Ref = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Tlp_Group = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_Group = New System.Windows.Forms.TextBox()
        Me.Tlp_HeadofAccount = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_HeadofAccount = New System.Windows.Forms.TextBox()
        Me.Tlp_Ispostable = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Ispostable = New System.Windows.Forms.TextBox()
        Me.Tlp_Active = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Active = New System.Windows.Forms.TextBox()
        Me.Tlp_LinkedAccount = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_LinkedCoa = New System.Windows.Forms.TextBox()
        Me.Tlp_CompareWithAccount = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_CompareWithAccount = New System.Windows.Forms.Label()
        Me.Txt_CompareWithAccount = New System.Windows.Forms.TextBox()
        Me.Col_coaD_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_rep_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_rep_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_currency_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_currency_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_open_amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_drcr_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_drcr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_tag_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_tag_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_narration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_seq_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Edit_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tb_Main.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Tb_OpenBal.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.Tab_Setup.SuspendLayout()
        Me.Flp1.SuspendLayout()
        Me.Panel_OB.SuspendLayout()
        Me.Tlp_AccountPath.SuspendLayout()
        Me.Tlp_CoaId.SuspendLayout()
        Me.Tlp_CoaName.SuspendLayout()
        Me.Tlp_CoaName_audit.SuspendLayout()
        Me.Tlp_CoaName_Urdu.SuspendLayout()
        Me.Tlp_Ref.SuspendLayout()
        Me.Tlp_Group.SuspendLayout()
        Me.Tlp_HeadofAccount.SuspendLayout()
        Me.Tlp_Ispostable.SuspendLayout()
        Me.Tlp_Active.SuspendLayout()
        Me.Tlp_LinkedAccount.SuspendLayout()
        Me.Tlp_CompareWithAccount.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_CoaOpening, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1000, 34)
        Me.Lbl_FormCaption.Text = "Chart of Accounts"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(937, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(63, 39)
        '
        'tb_Close
        '
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Text = "&Close"
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(3, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Fiscal Year"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(90, 46)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(220, 25)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label10.Location = New System.Drawing.Point(3, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Company"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmb_Companies.Location = New System.Drawing.Point(90, 76)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(281, 25)
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(380, 72)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(90, 30)
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Tab_Main.Location = New System.Drawing.Point(3, 108)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(994, 530)
        '
        'Tab_Entry
        '
        Me.Tab_Entry.Controls.Add(Me.Flp1)
        Me.Tab_Entry.Controls.Add(Me.Tvw_COA)
        Me.Tab_Entry.Controls.Add(Me.ToolStrip1)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.White
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_find, Me.tb_FilterTxt, Me.Tb_Print})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(560, 27)
        '
        'Tb_Add
        '
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Text = "&Add"
        '
        'Tb_Delete
        '
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Text = "&Delete"
        '
        'Tb_Edit
        '
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Text = "&Edit"
        '
        'Tb_find
        '
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Text = "&Find"
        '
        'Tb_Print
        '
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Text = "&Print"
        '
        'tb_FilterTxt
        '
        Me.tb_FilterTxt.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.tb_FilterTxt.Name = "tb_FilterTxt"
        Me.tb_FilterTxt.Size = New System.Drawing.Size(230, 27)
        ' Mono lays the box out as wide as its text (0 px while empty); Windows keeps the width above.
        Me.tb_FilterTxt.TextBox.MinimumSize = New System.Drawing.Size(230, 0)
        Me.tb_FilterTxt.Visible = False
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Tvw_COA.HideSelection = False
        Me.Tvw_COA.Location = New System.Drawing.Point(3, 33)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(360, 460)
        '
        'Flp1
        '
        Me.Flp1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp1.AutoScroll = True
        Me.Flp1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp1.WrapContents = False
        Me.Flp1.Location = New System.Drawing.Point(370, 33)
        Me.Flp1.Name = "Flp1"
        Me.Flp1.Size = New System.Drawing.Size(612, 460)
        Me.Flp1.Visible = False
        Me.Flp1.Controls.Add(Me.Tlp_AccountPath)
        Me.Flp1.Controls.Add(Me.Tlp_CoaId)
        Me.Flp1.Controls.Add(Me.Tlp_CoaName)
        Me.Flp1.Controls.Add(Me.Tlp_CoaName_audit)
        Me.Flp1.Controls.Add(Me.Tlp_CoaName_Urdu)
        Me.Flp1.Controls.Add(Me.Tlp_Ref)
        Me.Flp1.Controls.Add(Me.Tlp_Group)
        Me.Flp1.Controls.Add(Me.Tlp_HeadofAccount)
        Me.Flp1.Controls.Add(Me.Tlp_Ispostable)
        Me.Flp1.Controls.Add(Me.Tlp_Active)
        Me.Flp1.Controls.Add(Me.Tlp_LinkedAccount)
        Me.Flp1.Controls.Add(Me.Tlp_CompareWithAccount)
        Me.Flp1.Controls.Add(Me.Panel_OB)
        '
        'Tlp_AccountPath
        '
        Me.Tlp_AccountPath.ColumnCount = 2
        Me.Tlp_AccountPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_AccountPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_AccountPath.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_AccountPath.Controls.Add(Me.Txt_AccountPath, 1, 0)
        Me.Tlp_AccountPath.Name = "Tlp_AccountPath"
        Me.Tlp_AccountPath.RowCount = 1
        Me.Tlp_AccountPath.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_AccountPath.Size = New System.Drawing.Size(580, 30)
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Account Path"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_AccountPath
        '
        Me.Txt_AccountPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_AccountPath.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_AccountPath.Name = "Txt_AccountPath"
        '
        'Tlp_CoaId
        '
        Me.Tlp_CoaId.ColumnCount = 2
        Me.Tlp_CoaId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CoaId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaId.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp_CoaId.Controls.Add(Me.Lbl_CoaId, 1, 0)
        Me.Tlp_CoaId.Name = "Tlp_CoaId"
        Me.Tlp_CoaId.RowCount = 1
        Me.Tlp_CoaId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaId.Size = New System.Drawing.Size(580, 30)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Account Id"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_CoaId
        '
        Me.Lbl_CoaId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_CoaId.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Lbl_CoaId.Name = "Lbl_CoaId"
        Me.Lbl_CoaId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_CoaName
        '
        Me.Tlp_CoaName.ColumnCount = 2
        Me.Tlp_CoaName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CoaName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName.Controls.Add(Me.Label2, 0, 0)
        Me.Tlp_CoaName.Controls.Add(Me.Txt_CoaName, 1, 0)
        Me.Tlp_CoaName.Name = "Tlp_CoaName"
        Me.Tlp_CoaName.RowCount = 1
        Me.Tlp_CoaName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName.Size = New System.Drawing.Size(580, 30)
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Account Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CoaName
        '
        Me.Txt_CoaName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_CoaName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_CoaName.Name = "Txt_CoaName"
        '
        'Tlp_CoaName_audit
        '
        Me.Tlp_CoaName_audit.ColumnCount = 2
        Me.Tlp_CoaName_audit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CoaName_audit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName_audit.Controls.Add(Me.lbl_CoaName_audit, 0, 0)
        Me.Tlp_CoaName_audit.Controls.Add(Me.Txt_CoaName_audit, 1, 0)
        Me.Tlp_CoaName_audit.Name = "Tlp_CoaName_audit"
        Me.Tlp_CoaName_audit.RowCount = 1
        Me.Tlp_CoaName_audit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName_audit.Size = New System.Drawing.Size(580, 30)
        '
        'lbl_CoaName_audit
        '
        Me.lbl_CoaName_audit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CoaName_audit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lbl_CoaName_audit.Name = "lbl_CoaName_audit"
        Me.lbl_CoaName_audit.Text = "Account Name (Audit)"
        Me.lbl_CoaName_audit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CoaName_audit
        '
        Me.Txt_CoaName_audit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_CoaName_audit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_CoaName_audit.Name = "Txt_CoaName_audit"
        '
        'Tlp_CoaName_Urdu
        '
        Me.Tlp_CoaName_Urdu.ColumnCount = 2
        Me.Tlp_CoaName_Urdu.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CoaName_Urdu.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName_Urdu.Controls.Add(Me.lbl_coaname_urdu, 0, 0)
        Me.Tlp_CoaName_Urdu.Controls.Add(Me.Txt_CoaName_Urdu, 1, 0)
        Me.Tlp_CoaName_Urdu.Name = "Tlp_CoaName_Urdu"
        Me.Tlp_CoaName_Urdu.RowCount = 1
        Me.Tlp_CoaName_Urdu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName_Urdu.Size = New System.Drawing.Size(580, 30)
        '
        'lbl_coaname_urdu
        '
        Me.lbl_coaname_urdu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_coaname_urdu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lbl_coaname_urdu.Name = "lbl_coaname_urdu"
        Me.lbl_coaname_urdu.Text = "Account Name (Urdu)"
        Me.lbl_coaname_urdu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CoaName_Urdu
        '
        Me.Txt_CoaName_Urdu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_CoaName_Urdu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_CoaName_Urdu.Name = "Txt_CoaName_Urdu"
        '
        'Tlp_Ref
        '
        Me.Tlp_Ref.ColumnCount = 2
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Ref.Controls.Add(Me.Label6, 0, 0)
        Me.Tlp_Ref.Controls.Add(Me.Txt_Ref, 1, 0)
        Me.Tlp_Ref.Name = "Tlp_Ref"
        Me.Tlp_Ref.RowCount = 1
        Me.Tlp_Ref.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Ref.Size = New System.Drawing.Size(580, 30)
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Ledger Folio"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_Ref.Name = "Txt_Ref"
        '
        'Tlp_Group
        '
        Me.Tlp_Group.ColumnCount = 2
        Me.Tlp_Group.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Group.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Group.Controls.Add(Me.Label7, 0, 0)
        Me.Tlp_Group.Controls.Add(Me.Txt_Group, 1, 0)
        Me.Tlp_Group.Name = "Tlp_Group"
        Me.Tlp_Group.RowCount = 1
        Me.Tlp_Group.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Group.Size = New System.Drawing.Size(580, 30)
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Group"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Group
        '
        Me.Txt_Group.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Group.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_Group.Name = "Txt_Group"
        '
        'Tlp_HeadofAccount
        '
        Me.Tlp_HeadofAccount.ColumnCount = 2
        Me.Tlp_HeadofAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_HeadofAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_HeadofAccount.Controls.Add(Me.Label4, 0, 0)
        Me.Tlp_HeadofAccount.Controls.Add(Me.Txt_HeadofAccount, 1, 0)
        Me.Tlp_HeadofAccount.Name = "Tlp_HeadofAccount"
        Me.Tlp_HeadofAccount.RowCount = 1
        Me.Tlp_HeadofAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_HeadofAccount.Size = New System.Drawing.Size(580, 30)
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Head of Account"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_HeadofAccount
        '
        Me.Txt_HeadofAccount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_HeadofAccount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_HeadofAccount.Name = "Txt_HeadofAccount"
        '
        'Tlp_Ispostable
        '
        Me.Tlp_Ispostable.ColumnCount = 2
        Me.Tlp_Ispostable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Ispostable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Ispostable.Controls.Add(Me.Label3, 0, 0)
        Me.Tlp_Ispostable.Controls.Add(Me.Txt_Ispostable, 1, 0)
        Me.Tlp_Ispostable.Name = "Tlp_Ispostable"
        Me.Tlp_Ispostable.RowCount = 1
        Me.Tlp_Ispostable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Ispostable.Size = New System.Drawing.Size(580, 30)
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Is Postable"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Ispostable
        '
        Me.Txt_Ispostable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Ispostable.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_Ispostable.Name = "Txt_Ispostable"
        '
        'Tlp_Active
        '
        Me.Tlp_Active.ColumnCount = 2
        Me.Tlp_Active.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Active.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Active.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_Active.Controls.Add(Me.Txt_Active, 1, 0)
        Me.Tlp_Active.Name = "Tlp_Active"
        Me.Tlp_Active.RowCount = 1
        Me.Tlp_Active.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Active.Size = New System.Drawing.Size(580, 30)
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Active"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Active
        '
        Me.Txt_Active.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Active.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_Active.Name = "Txt_Active"
        '
        'Tlp_LinkedAccount
        '
        Me.Tlp_LinkedAccount.ColumnCount = 2
        Me.Tlp_LinkedAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_LinkedAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_LinkedAccount.Controls.Add(Me.Label11, 0, 0)
        Me.Tlp_LinkedAccount.Controls.Add(Me.Txt_LinkedCoa, 1, 0)
        Me.Tlp_LinkedAccount.Name = "Tlp_LinkedAccount"
        Me.Tlp_LinkedAccount.RowCount = 1
        Me.Tlp_LinkedAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_LinkedAccount.Size = New System.Drawing.Size(580, 30)
        '
        'Label11
        '
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Linked Account"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_LinkedCoa
        '
        Me.Txt_LinkedCoa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_LinkedCoa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_LinkedCoa.Name = "Txt_LinkedCoa"
        '
        'Tlp_CompareWithAccount
        '
        Me.Tlp_CompareWithAccount.ColumnCount = 2
        Me.Tlp_CompareWithAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CompareWithAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CompareWithAccount.Controls.Add(Me.Lbl_CompareWithAccount, 0, 0)
        Me.Tlp_CompareWithAccount.Controls.Add(Me.Txt_CompareWithAccount, 1, 0)
        Me.Tlp_CompareWithAccount.Name = "Tlp_CompareWithAccount"
        Me.Tlp_CompareWithAccount.RowCount = 1
        Me.Tlp_CompareWithAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CompareWithAccount.Size = New System.Drawing.Size(580, 30)
        '
        'Lbl_CompareWithAccount
        '
        Me.Lbl_CompareWithAccount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_CompareWithAccount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Lbl_CompareWithAccount.Name = "Lbl_CompareWithAccount"
        Me.Lbl_CompareWithAccount.Text = "Compare with Account"
        Me.Lbl_CompareWithAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CompareWithAccount
        '
        Me.Txt_CompareWithAccount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_CompareWithAccount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Txt_CompareWithAccount.Name = "Txt_CompareWithAccount"
        '
        'Panel_OB
        '
        Me.Panel_OB.Controls.Add(Me.Grd_PartyHistory)
        Me.Panel_OB.Controls.Add(Me.Lbl_PartyBalance)
        Me.Panel_OB.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.Panel_OB.Controls.Add(Me.Cmd_ShowPartyHistory)
        Me.Panel_OB.Controls.Add(Me.Lbl_PartyHistory)
        Me.Panel_OB.Controls.Add(Me.Grd_CoaOpening)
        Me.Panel_OB.Controls.Add(Me.Tb_OpenBal)
        Me.Panel_OB.Name = "Panel_OB"
        Me.Panel_OB.Size = New System.Drawing.Size(580, 420)
        '
        'Tb_OpenBal
        '
        Me.Tb_OpenBal.Dock = System.Windows.Forms.DockStyle.Top
        Me.Tb_OpenBal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_OpenBal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddCoaOpeningD, Me.Tb_EditCoaOpeningD, Me.Tb_DeleteCoaOpeningD})
        Me.Tb_OpenBal.Name = "Tb_OpenBal"
        Me.Tb_OpenBal.Size = New System.Drawing.Size(580, 27)
        '
        'Tb_AddCoaOpeningD
        '
        Me.Tb_AddCoaOpeningD.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AddCoaOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddCoaOpeningD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_AddCoaOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddCoaOpeningD.Name = "Tb_AddCoaOpeningD"
        Me.Tb_AddCoaOpeningD.Text = "Add Opening"
        '
        'Tb_EditCoaOpeningD
        '
        Me.Tb_EditCoaOpeningD.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_EditCoaOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditCoaOpeningD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_EditCoaOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditCoaOpeningD.Name = "Tb_EditCoaOpeningD"
        Me.Tb_EditCoaOpeningD.Text = "Edit Opening"
        '
        'Tb_DeleteCoaOpeningD
        '
        Me.Tb_DeleteCoaOpeningD.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_DeleteCoaOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteCoaOpeningD.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_DeleteCoaOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteCoaOpeningD.Name = "Tb_DeleteCoaOpeningD"
        Me.Tb_DeleteCoaOpeningD.Text = "Delete Opening"
        '
        'Grd_CoaOpening
        '
        Me.Grd_CoaOpening.AllowUserToAddRows = False
        Me.Grd_CoaOpening.AllowUserToDeleteRows = False
        Me.Grd_CoaOpening.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_CoaOpening.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_coaD_Id, Me.Col_rep_id, Me.Col_rep_name, Me.Col_currency_id, Me.Col_currency_name, Me.Col_open_amount, Me.Col_drcr_id, Me.Col_drcr, Me.Col_tag_id, Me.Col_tag_name, Me.Col_narration, Me.Col_seq_id, Me.Col_Edit_Status})
        Me.Grd_CoaOpening.Location = New System.Drawing.Point(0, 28)
        Me.Grd_CoaOpening.MultiSelect = False
        Me.Grd_CoaOpening.Name = "Grd_CoaOpening"
        Me.Grd_CoaOpening.ReadOnly = True
        Me.Grd_CoaOpening.RowHeadersVisible = False
        Me.Grd_CoaOpening.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_CoaOpening.Size = New System.Drawing.Size(578, 150)
        '
        'Col_coaD_Id
        '
        Me.Col_coaD_Id.HeaderText = "Trans #"
        Me.Col_coaD_Id.Name = "coaD_Id"
        Me.Col_coaD_Id.Visible = False
        '
        'Col_rep_id
        '
        Me.Col_rep_id.HeaderText = "Rep_Id"
        Me.Col_rep_id.Name = "rep_id"
        Me.Col_rep_id.Visible = False
        '
        'Col_rep_name
        '
        Me.Col_rep_name.HeaderText = "Rep."
        Me.Col_rep_name.Name = "rep_name"
        Me.Col_rep_name.Visible = True
        '
        'Col_currency_id
        '
        Me.Col_currency_id.HeaderText = "Curr_Id"
        Me.Col_currency_id.Name = "currency_id"
        Me.Col_currency_id.Visible = False
        '
        'Col_currency_name
        '
        Me.Col_currency_name.HeaderText = "Currency"
        Me.Col_currency_name.Name = "currency_name"
        Me.Col_currency_name.Visible = True
        '
        'Col_open_amount
        '
        Me.Col_open_amount.HeaderText = "Opening Balance"
        Me.Col_open_amount.Name = "open_amount"
        Me.Col_open_amount.Visible = True
        '
        'Col_drcr_id
        '
        Me.Col_drcr_id.HeaderText = "DrCr_Id"
        Me.Col_drcr_id.Name = "drcr_id"
        Me.Col_drcr_id.Visible = False
        '
        'Col_drcr
        '
        Me.Col_drcr.HeaderText = "Dr/Cr"
        Me.Col_drcr.Name = "drcr"
        Me.Col_drcr.Visible = True
        '
        'Col_tag_id
        '
        Me.Col_tag_id.HeaderText = "Tag_Id"
        Me.Col_tag_id.Name = "tag_id"
        Me.Col_tag_id.Visible = False
        '
        'Col_tag_name
        '
        Me.Col_tag_name.HeaderText = "Tag"
        Me.Col_tag_name.Name = "tag_name"
        Me.Col_tag_name.Visible = True
        '
        'Col_narration
        '
        Me.Col_narration.HeaderText = "Narration"
        Me.Col_narration.Name = "narration"
        Me.Col_narration.Visible = True
        '
        'Col_seq_id
        '
        Me.Col_seq_id.HeaderText = "Seq_Id"
        Me.Col_seq_id.Name = "seq_id"
        Me.Col_seq_id.Visible = False
        '
        'Col_Edit_Status
        '
        Me.Col_Edit_Status.HeaderText = "Edit_Status"
        Me.Col_Edit_Status.Name = "Edit_Status"
        Me.Col_Edit_Status.Visible = False
        '
        'Lbl_PartyHistory
        '
        Me.Lbl_PartyHistory.AutoSize = True
        Me.Lbl_PartyHistory.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Lbl_PartyHistory.Location = New System.Drawing.Point(0, 190)
        Me.Lbl_PartyHistory.Name = "Lbl_PartyHistory"
        Me.Lbl_PartyHistory.Text = "Party History"
        '
        'Cmd_ShowPartyHistory
        '
        Me.Cmd_ShowPartyHistory.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowPartyHistory.Location = New System.Drawing.Point(110, 184)
        Me.Cmd_ShowPartyHistory.Name = "Cmd_ShowPartyHistory"
        Me.Cmd_ShowPartyHistory.Size = New System.Drawing.Size(90, 28)
        Me.Cmd_ShowPartyHistory.Text = "Show"
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(205, 184)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(110, 28)
        Me.Cmd_PrintPartyLedger.Text = "Print Ledger"
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(325, 190)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        '
        'Grd_PartyHistory
        '
        Me.Grd_PartyHistory.AllowUserToAddRows = False
        Me.Grd_PartyHistory.AllowUserToDeleteRows = False
        Me.Grd_PartyHistory.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyHistory.Location = New System.Drawing.Point(0, 216)
        Me.Grd_PartyHistory.MultiSelect = False
        Me.Grd_PartyHistory.Name = "Grd_PartyHistory"
        Me.Grd_PartyHistory.ReadOnly = True
        Me.Grd_PartyHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyHistory.Size = New System.Drawing.Size(578, 200)
        '
        'Frm_COA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Cmd_Refresh)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Frm_COA"
        Me.Text = "Chart of Accounts"
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_CoaOpening, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_CompareWithAccount.ResumeLayout(False)
        Me.Tlp_CompareWithAccount.PerformLayout()
        Me.Tlp_LinkedAccount.ResumeLayout(False)
        Me.Tlp_LinkedAccount.PerformLayout()
        Me.Tlp_Active.ResumeLayout(False)
        Me.Tlp_Active.PerformLayout()
        Me.Tlp_Ispostable.ResumeLayout(False)
        Me.Tlp_Ispostable.PerformLayout()
        Me.Tlp_HeadofAccount.ResumeLayout(False)
        Me.Tlp_HeadofAccount.PerformLayout()
        Me.Tlp_Group.ResumeLayout(False)
        Me.Tlp_Group.PerformLayout()
        Me.Tlp_Ref.ResumeLayout(False)
        Me.Tlp_Ref.PerformLayout()
        Me.Tlp_CoaName_Urdu.ResumeLayout(False)
        Me.Tlp_CoaName_Urdu.PerformLayout()
        Me.Tlp_CoaName_audit.ResumeLayout(False)
        Me.Tlp_CoaName_audit.PerformLayout()
        Me.Tlp_CoaName.ResumeLayout(False)
        Me.Tlp_CoaName.PerformLayout()
        Me.Tlp_CoaId.ResumeLayout(False)
        Me.Tlp_CoaId.PerformLayout()
        Me.Tlp_AccountPath.ResumeLayout(False)
        Me.Tlp_AccountPath.PerformLayout()
        Me.Panel_OB.ResumeLayout(False)
        Me.Panel_OB.PerformLayout()
        Me.Flp1.ResumeLayout(False)
        Me.Flp1.PerformLayout()
        Me.Tab_Setup.ResumeLayout(False)
        Me.Tab_Setup.PerformLayout()
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Main.PerformLayout()
        Me.Tb_OpenBal.ResumeLayout(False)
        Me.Tb_OpenBal.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Col_coaD_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_rep_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_rep_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_currency_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_currency_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_open_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_drcr_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_drcr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_tag_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_tag_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_narration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_seq_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Edit_Status As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
