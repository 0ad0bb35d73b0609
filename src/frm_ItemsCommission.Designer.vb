Partial Class frm_ItemsCommission
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ItemsCommission))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Txt_ItemCommissionId = New System.Windows.Forms.TextBox()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cmd_SelectedRefreshItems = New System.Windows.Forms.Button()
        Me.Tvw_ItemsSelected = New System.Windows.Forms.TreeView()
        Me.Cmd_SelectedRefreshRep = New System.Windows.Forms.Button()
        Me.Dt_StartingDate = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_StartingDate = New System.Windows.Forms.Label()
        Me.Lbl_EndingDate = New System.Windows.Forms.Label()
        Me.Dt_EndingDate = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_ByPercentByValue = New System.Windows.Forms.Label()
        Me.Cmb_ByPercentByValue = New System.Windows.Forms.ComboBox()
        Me.Txt_PercentValue = New System.Windows.Forms.TextBox()
        Me.Lbl_PercentValue = New System.Windows.Forms.Label()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Flp_Reps = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlp_selectrefreshSelectedRep = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_SelectedRepSelectNone = New System.Windows.Forms.Button()
        Me.Cmd_SelectedRepSelectAll = New System.Windows.Forms.Button()
        Me.Lbl_SelectedReps = New System.Windows.Forms.Label()
        Me.Tvw_RepsSelected = New System.Windows.Forms.TreeView()
        Me.Flp_Items = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlp_SelectedselectrefreshItem = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_SelectedItemSelectAll = New System.Windows.Forms.Button()
        Me.Cmd_SelectedItemSelectNone = New System.Windows.Forms.Button()
        Me.Lbl_SelectedItems = New System.Windows.Forms.Label()
        Me.Flp_Cust = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlp_SelectedselectrefreshCust = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_SelectedCustSelectAll = New System.Windows.Forms.Button()
        Me.Cmd_SelectedCustSelectNone = New System.Windows.Forms.Button()
        Me.Cmd_SelectedRefreshCust = New System.Windows.Forms.Button()
        Me.Lbl_SelectedCust = New System.Windows.Forms.Label()
        Me.Tvw_CustSelected = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Radio_SelectedCust = New System.Windows.Forms.RadioButton()
        Me.Radio_AllCust = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Radio_SelectedReps = New System.Windows.Forms.RadioButton()
        Me.Radio_AllReps = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Radio_SelectedItems = New System.Windows.Forms.RadioButton()
        Me.Radio_AllItems = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.ULabelX1 = New iGreen.Controls.uControls.uLabelX.uLabelX()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tmr_LoadTvw = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Main.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Flp_Reps.SuspendLayout()
        Me.tlp_selectrefreshSelectedRep.SuspendLayout()
        Me.Flp_Items.SuspendLayout()
        Me.tlp_SelectedselectrefreshItem.SuspendLayout()
        Me.Flp_Cust.SuspendLayout()
        Me.tlp_SelectedselectrefreshCust.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(1, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13066
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1261, 34)
        Me.Lbl_FormCaption.TabIndex = 13065
        Me.Lbl_FormCaption.Text = "Items2"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 34)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip1.Size = New System.Drawing.Size(151, 39)
        Me.ToolStrip1.TabIndex = 13071
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'Txt_ItemCommissionId
        '
        Me.Txt_ItemCommissionId.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_ItemCommissionId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_ItemCommissionId.Enabled = False
        Me.Txt_ItemCommissionId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemCommissionId.Location = New System.Drawing.Point(944, 41)
        Me.Txt_ItemCommissionId.Name = "Txt_ItemCommissionId"
        Me.Txt_ItemCommissionId.Size = New System.Drawing.Size(38, 13)
        Me.Txt_ItemCommissionId.TabIndex = 13076
        Me.Txt_ItemCommissionId.TabStop = False
        Me.Txt_ItemCommissionId.Visible = False
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(356, 43)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(165, 23)
        Me.Cmb_FiscalYear.TabIndex = 13072
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(291, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 15)
        Me.Label9.TabIndex = 13075
        Me.Label9.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Companies.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(596, 43)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(653, 23)
        Me.Cmb_Companies.TabIndex = 13073
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(527, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 13074
        Me.Label10.Text = "Companies"
        '
        'Cmd_SelectedRefreshItems
        '
        Me.Cmd_SelectedRefreshItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_SelectedRefreshItems.AutoSize = True
        Me.Cmd_SelectedRefreshItems.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SelectedRefreshItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedRefreshItems.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedRefreshItems.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectedRefreshItems.Location = New System.Drawing.Point(212, 3)
        Me.Cmd_SelectedRefreshItems.Name = "Cmd_SelectedRefreshItems"
        Me.Cmd_SelectedRefreshItems.Size = New System.Drawing.Size(66, 29)
        Me.Cmd_SelectedRefreshItems.TabIndex = 13078
        Me.Cmd_SelectedRefreshItems.Text = "Refresh"
        Me.Cmd_SelectedRefreshItems.UseVisualStyleBackColor = False
        '
        'Tvw_ItemsSelected
        '
        Me.Tvw_ItemsSelected.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_ItemsSelected.CheckBoxes = True
        Me.Tvw_ItemsSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_ItemsSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_ItemsSelected.Location = New System.Drawing.Point(3, 57)
        Me.Tvw_ItemsSelected.Name = "Tvw_ItemsSelected"
        Me.Tvw_ItemsSelected.Size = New System.Drawing.Size(281, 336)
        Me.Tvw_ItemsSelected.TabIndex = 0
        '
        'Cmd_SelectedRefreshRep
        '
        Me.Cmd_SelectedRefreshRep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_SelectedRefreshRep.AutoSize = True
        Me.Cmd_SelectedRefreshRep.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SelectedRefreshRep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedRefreshRep.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedRefreshRep.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectedRefreshRep.Location = New System.Drawing.Point(210, 3)
        Me.Cmd_SelectedRefreshRep.Name = "Cmd_SelectedRefreshRep"
        Me.Cmd_SelectedRefreshRep.Size = New System.Drawing.Size(66, 29)
        Me.Cmd_SelectedRefreshRep.TabIndex = 13080
        Me.Cmd_SelectedRefreshRep.Text = "Refresh"
        Me.Cmd_SelectedRefreshRep.UseVisualStyleBackColor = False
        '
        'Dt_StartingDate
        '
        Me.Dt_StartingDate.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_StartingDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_StartingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_StartingDate.Location = New System.Drawing.Point(123, 109)
        Me.Dt_StartingDate.Name = "Dt_StartingDate"
        Me.Dt_StartingDate.Size = New System.Drawing.Size(177, 22)
        Me.Dt_StartingDate.TabIndex = 2
        '
        'Lbl_StartingDate
        '
        Me.Lbl_StartingDate.AutoSize = True
        Me.Lbl_StartingDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_StartingDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_StartingDate.Location = New System.Drawing.Point(3, 116)
        Me.Lbl_StartingDate.Name = "Lbl_StartingDate"
        Me.Lbl_StartingDate.Size = New System.Drawing.Size(75, 13)
        Me.Lbl_StartingDate.TabIndex = 13083
        Me.Lbl_StartingDate.Text = "Starting Date"
        '
        'Lbl_EndingDate
        '
        Me.Lbl_EndingDate.AutoSize = True
        Me.Lbl_EndingDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EndingDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EndingDate.Location = New System.Drawing.Point(3, 144)
        Me.Lbl_EndingDate.Name = "Lbl_EndingDate"
        Me.Lbl_EndingDate.Size = New System.Drawing.Size(71, 13)
        Me.Lbl_EndingDate.TabIndex = 13085
        Me.Lbl_EndingDate.Text = "Ending Date"
        '
        'Dt_EndingDate
        '
        Me.Dt_EndingDate.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_EndingDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_EndingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_EndingDate.Location = New System.Drawing.Point(123, 137)
        Me.Dt_EndingDate.Name = "Dt_EndingDate"
        Me.Dt_EndingDate.Size = New System.Drawing.Size(177, 22)
        Me.Dt_EndingDate.TabIndex = 3
        '
        'Lbl_ByPercentByValue
        '
        Me.Lbl_ByPercentByValue.AutoSize = True
        Me.Lbl_ByPercentByValue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ByPercentByValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ByPercentByValue.Location = New System.Drawing.Point(3, 168)
        Me.Lbl_ByPercentByValue.Name = "Lbl_ByPercentByValue"
        Me.Lbl_ByPercentByValue.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_ByPercentByValue.TabIndex = 13086
        Me.Lbl_ByPercentByValue.Text = "By Percent / By Value"
        '
        'Cmb_ByPercentByValue
        '
        Me.Cmb_ByPercentByValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ByPercentByValue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ByPercentByValue.FormattingEnabled = True
        Me.Cmb_ByPercentByValue.Items.AddRange(New Object() {"By Percent", "By Value"})
        Me.Cmb_ByPercentByValue.Location = New System.Drawing.Point(123, 165)
        Me.Cmb_ByPercentByValue.Name = "Cmb_ByPercentByValue"
        Me.Cmb_ByPercentByValue.Size = New System.Drawing.Size(177, 21)
        Me.Cmb_ByPercentByValue.TabIndex = 4
        '
        'Txt_PercentValue
        '
        Me.Txt_PercentValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_PercentValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_PercentValue.Location = New System.Drawing.Point(123, 192)
        Me.Txt_PercentValue.Name = "Txt_PercentValue"
        Me.Txt_PercentValue.Size = New System.Drawing.Size(83, 20)
        Me.Txt_PercentValue.TabIndex = 5
        '
        'Lbl_PercentValue
        '
        Me.Lbl_PercentValue.AutoSize = True
        Me.Lbl_PercentValue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PercentValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PercentValue.Location = New System.Drawing.Point(3, 195)
        Me.Lbl_PercentValue.Name = "Lbl_PercentValue"
        Me.Lbl_PercentValue.Size = New System.Drawing.Size(83, 13)
        Me.Lbl_PercentValue.TabIndex = 13089
        Me.Lbl_PercentValue.Text = "Percent / Value"
        '
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(244, 12)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13090
        Me.Panel_Setup.Visible = False
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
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
        Me.Grd_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Grd_Setup.TabIndex = 4
        '
        'Panel_Main
        '
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.Panel1)
        Me.Panel_Main.Controls.Add(Me.ULabelX1)
        Me.Panel_Main.Location = New System.Drawing.Point(0, 76)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1261, 420)
        Me.Panel_Main.TabIndex = 5
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.Flp_Reps)
        Me.FlowLayoutPanel1.Controls.Add(Me.Flp_Items)
        Me.FlowLayoutPanel1.Controls.Add(Me.Flp_Cust)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(324, 8)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(923, 407)
        Me.FlowLayoutPanel1.TabIndex = 13102
        '
        'Flp_Reps
        '
        Me.Flp_Reps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Flp_Reps.Controls.Add(Me.tlp_selectrefreshSelectedRep)
        Me.Flp_Reps.Controls.Add(Me.Lbl_SelectedReps)
        Me.Flp_Reps.Controls.Add(Me.Tvw_RepsSelected)
        Me.Flp_Reps.Location = New System.Drawing.Point(3, 3)
        Me.Flp_Reps.Name = "Flp_Reps"
        Me.Flp_Reps.Size = New System.Drawing.Size(287, 393)
        Me.Flp_Reps.TabIndex = 13103
        '
        'tlp_selectrefreshSelectedRep
        '
        Me.tlp_selectrefreshSelectedRep.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlp_selectrefreshSelectedRep.ColumnCount = 3
        Me.tlp_selectrefreshSelectedRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_selectrefreshSelectedRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_selectrefreshSelectedRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_selectrefreshSelectedRep.Controls.Add(Me.Cmd_SelectedRefreshRep, 2, 0)
        Me.tlp_selectrefreshSelectedRep.Controls.Add(Me.Cmd_SelectedRepSelectNone, 1, 0)
        Me.tlp_selectrefreshSelectedRep.Controls.Add(Me.Cmd_SelectedRepSelectAll, 0, 0)
        Me.tlp_selectrefreshSelectedRep.Location = New System.Drawing.Point(3, 3)
        Me.tlp_selectrefreshSelectedRep.Name = "tlp_selectrefreshSelectedRep"
        Me.tlp_selectrefreshSelectedRep.RowCount = 1
        Me.tlp_selectrefreshSelectedRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_selectrefreshSelectedRep.Size = New System.Drawing.Size(279, 35)
        Me.tlp_selectrefreshSelectedRep.TabIndex = 13102
        '
        'Cmd_SelectedRepSelectNone
        '
        Me.Cmd_SelectedRepSelectNone.AutoSize = True
        Me.Cmd_SelectedRepSelectNone.BackColor = System.Drawing.Color.Pink
        Me.Cmd_SelectedRepSelectNone.FlatAppearance.BorderColor = System.Drawing.Color.Pink
        Me.Cmd_SelectedRepSelectNone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedRepSelectNone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedRepSelectNone.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SelectedRepSelectNone.Location = New System.Drawing.Point(81, 3)
        Me.Cmd_SelectedRepSelectNone.Name = "Cmd_SelectedRepSelectNone"
        Me.Cmd_SelectedRepSelectNone.Size = New System.Drawing.Size(90, 29)
        Me.Cmd_SelectedRepSelectNone.TabIndex = 13095
        Me.Cmd_SelectedRepSelectNone.Text = "Select None"
        Me.Cmd_SelectedRepSelectNone.UseVisualStyleBackColor = False
        '
        'Cmd_SelectedRepSelectAll
        '
        Me.Cmd_SelectedRepSelectAll.AutoSize = True
        Me.Cmd_SelectedRepSelectAll.BackColor = System.Drawing.Color.Violet
        Me.Cmd_SelectedRepSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedRepSelectAll.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedRepSelectAll.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectedRepSelectAll.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_SelectedRepSelectAll.Name = "Cmd_SelectedRepSelectAll"
        Me.Cmd_SelectedRepSelectAll.Size = New System.Drawing.Size(72, 29)
        Me.Cmd_SelectedRepSelectAll.TabIndex = 13094
        Me.Cmd_SelectedRepSelectAll.Text = "Select All"
        Me.Cmd_SelectedRepSelectAll.UseVisualStyleBackColor = False
        '
        'Lbl_SelectedReps
        '
        Me.Lbl_SelectedReps.AutoSize = True
        Me.Lbl_SelectedReps.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SelectedReps.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SelectedReps.Location = New System.Drawing.Point(3, 41)
        Me.Lbl_SelectedReps.Name = "Lbl_SelectedReps"
        Me.Lbl_SelectedReps.Size = New System.Drawing.Size(124, 13)
        Me.Lbl_SelectedReps.TabIndex = 13104
        Me.Lbl_SelectedReps.Text = "Select Representatives:"
        '
        'Tvw_RepsSelected
        '
        Me.Tvw_RepsSelected.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_RepsSelected.CheckBoxes = True
        Me.Tvw_RepsSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_RepsSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_RepsSelected.Location = New System.Drawing.Point(3, 57)
        Me.Tvw_RepsSelected.Name = "Tvw_RepsSelected"
        Me.Tvw_RepsSelected.Size = New System.Drawing.Size(277, 336)
        Me.Tvw_RepsSelected.TabIndex = 13096
        '
        'Flp_Items
        '
        Me.Flp_Items.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_Items.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Flp_Items.Controls.Add(Me.tlp_SelectedselectrefreshItem)
        Me.Flp_Items.Controls.Add(Me.Lbl_SelectedItems)
        Me.Flp_Items.Controls.Add(Me.Tvw_ItemsSelected)
        Me.Flp_Items.Location = New System.Drawing.Point(296, 3)
        Me.Flp_Items.Name = "Flp_Items"
        Me.Flp_Items.Size = New System.Drawing.Size(287, 393)
        Me.Flp_Items.TabIndex = 13105
        '
        'tlp_SelectedselectrefreshItem
        '
        Me.tlp_SelectedselectrefreshItem.ColumnCount = 3
        Me.tlp_SelectedselectrefreshItem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_SelectedselectrefreshItem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_SelectedselectrefreshItem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_SelectedselectrefreshItem.Controls.Add(Me.Cmd_SelectedItemSelectAll, 0, 0)
        Me.tlp_SelectedselectrefreshItem.Controls.Add(Me.Cmd_SelectedItemSelectNone, 1, 0)
        Me.tlp_SelectedselectrefreshItem.Controls.Add(Me.Cmd_SelectedRefreshItems, 2, 0)
        Me.tlp_SelectedselectrefreshItem.Location = New System.Drawing.Point(3, 3)
        Me.tlp_SelectedselectrefreshItem.Name = "tlp_SelectedselectrefreshItem"
        Me.tlp_SelectedselectrefreshItem.RowCount = 1
        Me.tlp_SelectedselectrefreshItem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_SelectedselectrefreshItem.Size = New System.Drawing.Size(281, 35)
        Me.tlp_SelectedselectrefreshItem.TabIndex = 13104
        '
        'Cmd_SelectedItemSelectAll
        '
        Me.Cmd_SelectedItemSelectAll.AutoSize = True
        Me.Cmd_SelectedItemSelectAll.BackColor = System.Drawing.Color.Violet
        Me.Cmd_SelectedItemSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedItemSelectAll.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedItemSelectAll.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectedItemSelectAll.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_SelectedItemSelectAll.Name = "Cmd_SelectedItemSelectAll"
        Me.Cmd_SelectedItemSelectAll.Size = New System.Drawing.Size(72, 29)
        Me.Cmd_SelectedItemSelectAll.TabIndex = 13092
        Me.Cmd_SelectedItemSelectAll.Text = "Select All"
        Me.Cmd_SelectedItemSelectAll.UseVisualStyleBackColor = False
        '
        'Cmd_SelectedItemSelectNone
        '
        Me.Cmd_SelectedItemSelectNone.AutoSize = True
        Me.Cmd_SelectedItemSelectNone.BackColor = System.Drawing.Color.Pink
        Me.Cmd_SelectedItemSelectNone.FlatAppearance.BorderColor = System.Drawing.Color.Pink
        Me.Cmd_SelectedItemSelectNone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedItemSelectNone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedItemSelectNone.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SelectedItemSelectNone.Location = New System.Drawing.Point(81, 3)
        Me.Cmd_SelectedItemSelectNone.Name = "Cmd_SelectedItemSelectNone"
        Me.Cmd_SelectedItemSelectNone.Size = New System.Drawing.Size(90, 29)
        Me.Cmd_SelectedItemSelectNone.TabIndex = 13093
        Me.Cmd_SelectedItemSelectNone.Text = "Select None"
        Me.Cmd_SelectedItemSelectNone.UseVisualStyleBackColor = False
        '
        'Lbl_SelectedItems
        '
        Me.Lbl_SelectedItems.AutoSize = True
        Me.Lbl_SelectedItems.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SelectedItems.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SelectedItems.Location = New System.Drawing.Point(3, 41)
        Me.Lbl_SelectedItems.Name = "Lbl_SelectedItems"
        Me.Lbl_SelectedItems.Size = New System.Drawing.Size(70, 13)
        Me.Lbl_SelectedItems.TabIndex = 13105
        Me.Lbl_SelectedItems.Text = "Select Items:"
        '
        'Flp_Cust
        '
        Me.Flp_Cust.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_Cust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Flp_Cust.Controls.Add(Me.tlp_SelectedselectrefreshCust)
        Me.Flp_Cust.Controls.Add(Me.Lbl_SelectedCust)
        Me.Flp_Cust.Controls.Add(Me.Tvw_CustSelected)
        Me.Flp_Cust.Location = New System.Drawing.Point(589, 3)
        Me.Flp_Cust.Name = "Flp_Cust"
        Me.Flp_Cust.Size = New System.Drawing.Size(287, 393)
        Me.Flp_Cust.TabIndex = 13106
        '
        'tlp_SelectedselectrefreshCust
        '
        Me.tlp_SelectedselectrefreshCust.ColumnCount = 3
        Me.tlp_SelectedselectrefreshCust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_SelectedselectrefreshCust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_SelectedselectrefreshCust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlp_SelectedselectrefreshCust.Controls.Add(Me.Cmd_SelectedCustSelectAll, 0, 0)
        Me.tlp_SelectedselectrefreshCust.Controls.Add(Me.Cmd_SelectedCustSelectNone, 1, 0)
        Me.tlp_SelectedselectrefreshCust.Controls.Add(Me.Cmd_SelectedRefreshCust, 2, 0)
        Me.tlp_SelectedselectrefreshCust.Location = New System.Drawing.Point(3, 3)
        Me.tlp_SelectedselectrefreshCust.Name = "tlp_SelectedselectrefreshCust"
        Me.tlp_SelectedselectrefreshCust.RowCount = 1
        Me.tlp_SelectedselectrefreshCust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_SelectedselectrefreshCust.Size = New System.Drawing.Size(281, 35)
        Me.tlp_SelectedselectrefreshCust.TabIndex = 13104
        '
        'Cmd_SelectedCustSelectAll
        '
        Me.Cmd_SelectedCustSelectAll.AutoSize = True
        Me.Cmd_SelectedCustSelectAll.BackColor = System.Drawing.Color.Violet
        Me.Cmd_SelectedCustSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedCustSelectAll.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedCustSelectAll.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectedCustSelectAll.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_SelectedCustSelectAll.Name = "Cmd_SelectedCustSelectAll"
        Me.Cmd_SelectedCustSelectAll.Size = New System.Drawing.Size(72, 29)
        Me.Cmd_SelectedCustSelectAll.TabIndex = 13092
        Me.Cmd_SelectedCustSelectAll.Text = "Select All"
        Me.Cmd_SelectedCustSelectAll.UseVisualStyleBackColor = False
        '
        'Cmd_SelectedCustSelectNone
        '
        Me.Cmd_SelectedCustSelectNone.AutoSize = True
        Me.Cmd_SelectedCustSelectNone.BackColor = System.Drawing.Color.Pink
        Me.Cmd_SelectedCustSelectNone.FlatAppearance.BorderColor = System.Drawing.Color.Pink
        Me.Cmd_SelectedCustSelectNone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedCustSelectNone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedCustSelectNone.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SelectedCustSelectNone.Location = New System.Drawing.Point(81, 3)
        Me.Cmd_SelectedCustSelectNone.Name = "Cmd_SelectedCustSelectNone"
        Me.Cmd_SelectedCustSelectNone.Size = New System.Drawing.Size(90, 29)
        Me.Cmd_SelectedCustSelectNone.TabIndex = 13093
        Me.Cmd_SelectedCustSelectNone.Text = "Select None"
        Me.Cmd_SelectedCustSelectNone.UseVisualStyleBackColor = False
        '
        'Cmd_SelectedRefreshCust
        '
        Me.Cmd_SelectedRefreshCust.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_SelectedRefreshCust.AutoSize = True
        Me.Cmd_SelectedRefreshCust.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SelectedRefreshCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectedRefreshCust.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SelectedRefreshCust.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectedRefreshCust.Location = New System.Drawing.Point(212, 3)
        Me.Cmd_SelectedRefreshCust.Name = "Cmd_SelectedRefreshCust"
        Me.Cmd_SelectedRefreshCust.Size = New System.Drawing.Size(66, 29)
        Me.Cmd_SelectedRefreshCust.TabIndex = 13078
        Me.Cmd_SelectedRefreshCust.Text = "Refresh"
        Me.Cmd_SelectedRefreshCust.UseVisualStyleBackColor = False
        '
        'Lbl_SelectedCust
        '
        Me.Lbl_SelectedCust.AutoSize = True
        Me.Lbl_SelectedCust.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SelectedCust.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SelectedCust.Location = New System.Drawing.Point(3, 41)
        Me.Lbl_SelectedCust.Name = "Lbl_SelectedCust"
        Me.Lbl_SelectedCust.Size = New System.Drawing.Size(92, 13)
        Me.Lbl_SelectedCust.TabIndex = 13105
        Me.Lbl_SelectedCust.Text = "Select Customer:"
        '
        'Tvw_CustSelected
        '
        Me.Tvw_CustSelected.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_CustSelected.CheckBoxes = True
        Me.Tvw_CustSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_CustSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_CustSelected.Location = New System.Drawing.Point(3, 57)
        Me.Tvw_CustSelected.Name = "Tvw_CustSelected"
        Me.Tvw_CustSelected.Size = New System.Drawing.Size(281, 336)
        Me.Tvw_CustSelected.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Dt_EndingDate)
        Me.Panel1.Controls.Add(Me.Lbl_EndingDate)
        Me.Panel1.Controls.Add(Me.Lbl_StartingDate)
        Me.Panel1.Controls.Add(Me.Lbl_ByPercentByValue)
        Me.Panel1.Controls.Add(Me.Dt_StartingDate)
        Me.Panel1.Controls.Add(Me.Cmb_ByPercentByValue)
        Me.Panel1.Controls.Add(Me.Txt_DisplayId)
        Me.Panel1.Controls.Add(Me.Txt_PercentValue)
        Me.Panel1.Controls.Add(Me.Lbl_PercentValue)
        Me.Panel1.Location = New System.Drawing.Point(9, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(309, 237)
        Me.Panel1.TabIndex = 13097
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.Controls.Add(Me.Radio_SelectedCust)
        Me.Panel4.Controls.Add(Me.Radio_AllCust)
        Me.Panel4.Location = New System.Drawing.Point(123, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(133, 23)
        Me.Panel4.TabIndex = 13104
        '
        'Radio_SelectedCust
        '
        Me.Radio_SelectedCust.AutoSize = True
        Me.Radio_SelectedCust.Location = New System.Drawing.Point(63, 3)
        Me.Radio_SelectedCust.Name = "Radio_SelectedCust"
        Me.Radio_SelectedCust.Size = New System.Drawing.Size(67, 17)
        Me.Radio_SelectedCust.TabIndex = 13100
        Me.Radio_SelectedCust.Text = "Selected"
        Me.Radio_SelectedCust.UseVisualStyleBackColor = True
        '
        'Radio_AllCust
        '
        Me.Radio_AllCust.AutoSize = True
        Me.Radio_AllCust.Checked = True
        Me.Radio_AllCust.Location = New System.Drawing.Point(2, 3)
        Me.Radio_AllCust.Name = "Radio_AllCust"
        Me.Radio_AllCust.Size = New System.Drawing.Size(36, 17)
        Me.Radio_AllCust.TabIndex = 13099
        Me.Radio_AllCust.TabStop = True
        Me.Radio_AllCust.Text = "All"
        Me.Radio_AllCust.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 13103
        Me.Label3.Text = "Customer"
        '
        'Panel3
        '
        Me.Panel3.AutoSize = True
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.Controls.Add(Me.Radio_SelectedReps)
        Me.Panel3.Controls.Add(Me.Radio_AllReps)
        Me.Panel3.Location = New System.Drawing.Point(123, 84)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(133, 23)
        Me.Panel3.TabIndex = 13102
        '
        'Radio_SelectedReps
        '
        Me.Radio_SelectedReps.AutoSize = True
        Me.Radio_SelectedReps.Location = New System.Drawing.Point(63, 3)
        Me.Radio_SelectedReps.Name = "Radio_SelectedReps"
        Me.Radio_SelectedReps.Size = New System.Drawing.Size(67, 17)
        Me.Radio_SelectedReps.TabIndex = 13102
        Me.Radio_SelectedReps.Text = "Selected"
        Me.Radio_SelectedReps.UseVisualStyleBackColor = True
        '
        'Radio_AllReps
        '
        Me.Radio_AllReps.AutoSize = True
        Me.Radio_AllReps.Checked = True
        Me.Radio_AllReps.Location = New System.Drawing.Point(3, 3)
        Me.Radio_AllReps.Name = "Radio_AllReps"
        Me.Radio_AllReps.Size = New System.Drawing.Size(36, 17)
        Me.Radio_AllReps.TabIndex = 13101
        Me.Radio_AllReps.TabStop = True
        Me.Radio_AllReps.Text = "All"
        Me.Radio_AllReps.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.Radio_SelectedItems)
        Me.Panel2.Controls.Add(Me.Radio_AllItems)
        Me.Panel2.Location = New System.Drawing.Point(123, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(133, 23)
        Me.Panel2.TabIndex = 13102
        '
        'Radio_SelectedItems
        '
        Me.Radio_SelectedItems.AutoSize = True
        Me.Radio_SelectedItems.Location = New System.Drawing.Point(63, 3)
        Me.Radio_SelectedItems.Name = "Radio_SelectedItems"
        Me.Radio_SelectedItems.Size = New System.Drawing.Size(67, 17)
        Me.Radio_SelectedItems.TabIndex = 13100
        Me.Radio_SelectedItems.Text = "Selected"
        Me.Radio_SelectedItems.UseVisualStyleBackColor = True
        '
        'Radio_AllItems
        '
        Me.Radio_AllItems.AutoSize = True
        Me.Radio_AllItems.Checked = True
        Me.Radio_AllItems.Location = New System.Drawing.Point(2, 3)
        Me.Radio_AllItems.Name = "Radio_AllItems"
        Me.Radio_AllItems.Size = New System.Drawing.Size(36, 17)
        Me.Radio_AllItems.TabIndex = 13099
        Me.Radio_AllItems.TabStop = True
        Me.Radio_AllItems.Text = "All"
        Me.Radio_AllItems.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 13098
        Me.Label2.Text = "Reps"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 13097
        Me.Label1.Text = "Items"
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_DisplayId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_DisplayId.Enabled = False
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(3, 3)
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(55, 15)
        Me.Txt_DisplayId.TabIndex = 13090
        Me.Txt_DisplayId.TabStop = False
        '
        'ULabelX1
        '
        Me.ULabelX1.BorderColor = System.Drawing.Color.White
        Me.ULabelX1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.Bottom
        Me.ULabelX1.BorderWidth = 1.0!
        Me.ULabelX1.Image = Nothing
        Me.ULabelX1.Location = New System.Drawing.Point(868, 3)
        Me.ULabelX1.Name = "ULabelX1"
        Me.ULabelX1.Size = New System.Drawing.Size(197, 23)
        Me.ULabelX1.Text = Nothing
        Me.ULabelX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close, Me.Tb_Setup})
        Me.Tb_Main.Location = New System.Drawing.Point(1139, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(122, 39)
        Me.Tb_Main.TabIndex = 13091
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
        'Tb_Setup
        '
        Me.Tb_Setup.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Setup.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Tb_Setup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Setup.ForeColor = System.Drawing.Color.White
        Me.Tb_Setup.Image = CType(resources.GetObject("Tb_Setup.Image"), System.Drawing.Image)
        Me.Tb_Setup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Setup.Name = "Tb_Setup"
        Me.Tb_Setup.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Setup.Size = New System.Drawing.Size(59, 32)
        Me.Tb_Setup.Text = "Setup"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 499)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1261, 37)
        Me.Tb_Navigation.TabIndex = 13092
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
        Me.Tb_Refresh.Text = "Refres&h"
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
        'Tmr_LoadTvw
        '
        Me.Tmr_LoadTvw.Interval = 1000
        '
        'frm_ItemsCommission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1261, 536)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Txt_ItemCommissionId)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ItemsCommission"
        Me.Text = "frm_ItemsCommission"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Main.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Flp_Reps.ResumeLayout(False)
        Me.Flp_Reps.PerformLayout()
        Me.tlp_selectrefreshSelectedRep.ResumeLayout(False)
        Me.tlp_selectrefreshSelectedRep.PerformLayout()
        Me.Flp_Items.ResumeLayout(False)
        Me.Flp_Items.PerformLayout()
        Me.tlp_SelectedselectrefreshItem.ResumeLayout(False)
        Me.tlp_SelectedselectrefreshItem.PerformLayout()
        Me.Flp_Cust.ResumeLayout(False)
        Me.Flp_Cust.PerformLayout()
        Me.tlp_SelectedselectrefreshCust.ResumeLayout(False)
        Me.tlp_SelectedselectrefreshCust.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
