Partial Class Frm_EmployeeProfiles
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_EmployeeProfiles))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Txt_StandingCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.ULabelX1 = New iGreen.Controls.uControls.uLabelX.uLabelX()
        Me.Cmd_ResizeFlpMaster = New System.Windows.Forms.Button()
        Me.Flp_Master = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_DisplayId = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Dt_Main = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_Employee = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_EmployeeDetail2 = New System.Windows.Forms.Label()
        Me.Txt_EmployeeDetail = New System.Windows.Forms.Label()
        Me.Lbl_Employee = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Employee = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_LetterHead = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_LetterHead = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LetterHead = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_CustomerType = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_CustomerType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_CustomerType = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_HolidayList = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_HolidayList = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_HolidayList = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_Emp = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Emp = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Emp = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_Allowed = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_Allowed = New System.Windows.Forms.ComboBox()
        Me.Lbl_Allowed = New System.Windows.Forms.Label()
        Me.Tlp_Amount = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Cmd_MoveFlpMaster = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.Flp_List = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_LocationFindFrom = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NameFind = New System.Windows.Forms.Label()
        Me.Txt_NameFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo3 = New slcMultiCombo.slcMultiCombo()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.Flp_Master.SuspendLayout()
        Me.Tlp_DisplayId.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tlp_Employee.SuspendLayout()
        Me.Tlp_LetterHead.SuspendLayout()
        Me.Tlp_CustomerType.SuspendLayout()
        Me.Tlp_HolidayList.SuspendLayout()
        Me.Tlp_Emp.SuspendLayout()
        Me.Tlp_Allowed.SuspendLayout()
        Me.Tlp_Amount.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tab_List.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Flp_List.SuspendLayout()
        Me.Tlp_LocationFindFrom.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(762, 40)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(94, 22)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_DisplayId.TabIndex = 153
        Me.Lbl_DisplayId.Text = "Trans #"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tb_Navigation.AutoSize = False
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Txt_StandingCount, Me.ToolStripLabel2, Me.Txt_StandingAt, Me.ToolStripLabel6, Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(3, 359)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.ShowItemToolTips = False
        Me.Tb_Navigation.Size = New System.Drawing.Size(752, 33)
        Me.Tb_Navigation.TabIndex = 3
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Txt_StandingCount
        '
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Size = New System.Drawing.Size(13, 30)
        Me.Txt_StandingCount.Text = "0"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(12, 30)
        Me.ToolStripLabel2.Text = "/"
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Size = New System.Drawing.Size(13, 30)
        Me.Txt_StandingAt.Text = "0"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(73, 30)
        Me.ToolStripLabel6.Text = "Standing at: "
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Move_Previous.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Tb_Refresh.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Move_Next.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Move_Last.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 70)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(810, 433)
        Me.Tab_Main.TabIndex = 201
        '
        'Tab_Entry
        '
        Me.Tab_Entry.BackColor = System.Drawing.Color.White
        Me.Tab_Entry.Controls.Add(Me.ULabelX1)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Flp_Master)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MoveFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Tb_Main)
        Me.Tab_Entry.Controls.Add(Me.Tb_Navigation)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(802, 395)
        Me.Tab_Entry.TabIndex = 0
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'ULabelX1
        '
        Me.ULabelX1.BorderColor = System.Drawing.Color.White
        Me.ULabelX1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1.BorderStyle = CType(3, iGreen.Controls.uControls.uLabelX.Common.BorderStyles)
        Me.ULabelX1.BorderWidth = 1.0!
        Me.ULabelX1.Image = Nothing
        Me.ULabelX1.Location = New System.Drawing.Point(196, 30)
        Me.ULabelX1.Name = "ULabelX1"
        Me.ULabelX1.Size = New System.Drawing.Size(197, 23)
        Me.ULabelX1.Text = "uLabelX1"
        Me.ULabelX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ResizeFlpMaster
        '
        Me.Cmd_ResizeFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeFlpMaster.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeFlpMaster.Location = New System.Drawing.Point(-189, -28)
        Me.Cmd_ResizeFlpMaster.Name = "Cmd_ResizeFlpMaster"
        Me.Cmd_ResizeFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeFlpMaster.TabIndex = 13065
        Me.Cmd_ResizeFlpMaster.UseVisualStyleBackColor = False
        '
        'Flp_Master
        '
        Me.Flp_Master.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Flp_Master.Controls.Add(Me.Tlp_DisplayId)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel1)
        Me.Flp_Master.Controls.Add(Me.Tlp_Employee)
        Me.Flp_Master.Controls.Add(Me.Tlp_LetterHead)
        Me.Flp_Master.Controls.Add(Me.Tlp_CustomerType)
        Me.Flp_Master.Controls.Add(Me.Tlp_HolidayList)
        Me.Flp_Master.Controls.Add(Me.Tlp_Emp)
        Me.Flp_Master.Controls.Add(Me.Tlp_Allowed)
        Me.Flp_Master.Controls.Add(Me.Tlp_Amount)
        Me.Flp_Master.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Master.Location = New System.Drawing.Point(8, 68)
        Me.Flp_Master.Name = "Flp_Master"
        Me.Flp_Master.Size = New System.Drawing.Size(392, 288)
        Me.Flp_Master.TabIndex = 13066
        '
        'Tlp_DisplayId
        '
        Me.Tlp_DisplayId.AutoSize = True
        Me.Tlp_DisplayId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DisplayId.ColumnCount = 2
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DisplayId.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_DisplayId.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_DisplayId.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_DisplayId.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DisplayId.Name = "Tlp_DisplayId"
        Me.Tlp_DisplayId.RowCount = 1
        Me.Tlp_DisplayId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DisplayId.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_DisplayId.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_Main, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(386, 26)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "Date"
        '
        'Dt_Main
        '
        Me.Dt_Main.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Main.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Main.Location = New System.Drawing.Point(104, 3)
        Me.Dt_Main.Name = "Dt_Main"
        Me.Dt_Main.Size = New System.Drawing.Size(177, 22)
        Me.Dt_Main.TabIndex = 0
        '
        'Tlp_Employee
        '
        Me.Tlp_Employee.AutoSize = True
        Me.Tlp_Employee.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employee.ColumnCount = 2
        Me.Tlp_Employee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employee.Controls.Add(Me.Txt_EmployeeDetail2, 1, 2)
        Me.Tlp_Employee.Controls.Add(Me.Txt_EmployeeDetail, 1, 1)
        Me.Tlp_Employee.Controls.Add(Me.Lbl_Employee, 0, 0)
        Me.Tlp_Employee.Controls.Add(Me.SlcMultiCombo_Employee, 1, 0)
        Me.Tlp_Employee.Location = New System.Drawing.Point(0, 52)
        Me.Tlp_Employee.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employee.Name = "Tlp_Employee"
        Me.Tlp_Employee.RowCount = 3
        Me.Tlp_Employee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Employee.Size = New System.Drawing.Size(386, 78)
        Me.Tlp_Employee.TabIndex = 1
        '
        'Txt_EmployeeDetail2
        '
        Me.Txt_EmployeeDetail2.BackColor = System.Drawing.Color.White
        Me.Txt_EmployeeDetail2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EmployeeDetail2.ForeColor = System.Drawing.Color.Black
        Me.Txt_EmployeeDetail2.Location = New System.Drawing.Point(104, 52)
        Me.Txt_EmployeeDetail2.Name = "Txt_EmployeeDetail2"
        Me.Txt_EmployeeDetail2.Size = New System.Drawing.Size(274, 22)
        Me.Txt_EmployeeDetail2.TabIndex = 166
        Me.Txt_EmployeeDetail2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_EmployeeDetail
        '
        Me.Txt_EmployeeDetail.BackColor = System.Drawing.Color.White
        Me.Txt_EmployeeDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EmployeeDetail.ForeColor = System.Drawing.Color.Black
        Me.Txt_EmployeeDetail.Location = New System.Drawing.Point(104, 26)
        Me.Txt_EmployeeDetail.Name = "Txt_EmployeeDetail"
        Me.Txt_EmployeeDetail.Size = New System.Drawing.Size(274, 20)
        Me.Txt_EmployeeDetail.TabIndex = 165
        Me.Txt_EmployeeDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Employee
        '
        Me.Lbl_Employee.AutoSize = True
        Me.Lbl_Employee.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employee.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employee.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employee.Name = "Lbl_Employee"
        Me.Lbl_Employee.Size = New System.Drawing.Size(88, 13)
        Me.Lbl_Employee.TabIndex = 162
        Me.Lbl_Employee.Text = "Employee Name"
        '
        'SlcMultiCombo_Employee
        '
        Me.SlcMultiCombo_Employee.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Employee.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Employee.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_Employee.MyId = ""
        Me.SlcMultiCombo_Employee.MyText = ""
        Me.SlcMultiCombo_Employee.Name = "SlcMultiCombo_Employee"
        Me.SlcMultiCombo_Employee.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Employee.TabIndex = 0
        '
        'Tlp_LetterHead
        '
        Me.Tlp_LetterHead.AutoSize = True
        Me.Tlp_LetterHead.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LetterHead.ColumnCount = 2
        Me.Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LetterHead.Controls.Add(Me.Lbl_LetterHead, 0, 0)
        Me.Tlp_LetterHead.Controls.Add(Me.SlcMultiCombo_LetterHead, 1, 0)
        Me.Tlp_LetterHead.Location = New System.Drawing.Point(0, 130)
        Me.Tlp_LetterHead.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LetterHead.Name = "Tlp_LetterHead"
        Me.Tlp_LetterHead.RowCount = 1
        Me.Tlp_LetterHead.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LetterHead.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LetterHead.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_LetterHead.TabIndex = 2
        '
        'Lbl_LetterHead
        '
        Me.Lbl_LetterHead.AutoSize = True
        Me.Lbl_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LetterHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_LetterHead.TabIndex = 162
        Me.Lbl_LetterHead.Text = "Letter Head"
        '
        'SlcMultiCombo_LetterHead
        '
        Me.SlcMultiCombo_LetterHead.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LetterHead.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_LetterHead.MyId = ""
        Me.SlcMultiCombo_LetterHead.MyText = ""
        Me.SlcMultiCombo_LetterHead.Name = "SlcMultiCombo_LetterHead"
        Me.SlcMultiCombo_LetterHead.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LetterHead.TabIndex = 0
        '
        'Tlp_CustomerType
        '
        Me.Tlp_CustomerType.AutoSize = True
        Me.Tlp_CustomerType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustomerType.ColumnCount = 2
        Me.Tlp_CustomerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CustomerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CustomerType.Controls.Add(Me.Lbl_CustomerType, 0, 0)
        Me.Tlp_CustomerType.Controls.Add(Me.SlcMultiCombo_CustomerType, 1, 0)
        Me.Tlp_CustomerType.Location = New System.Drawing.Point(0, 156)
        Me.Tlp_CustomerType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustomerType.Name = "Tlp_CustomerType"
        Me.Tlp_CustomerType.RowCount = 1
        Me.Tlp_CustomerType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerType.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_CustomerType.TabIndex = 3
        '
        'Lbl_CustomerType
        '
        Me.Lbl_CustomerType.AutoSize = True
        Me.Lbl_CustomerType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustomerType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustomerType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CustomerType.Name = "Lbl_CustomerType"
        Me.Lbl_CustomerType.Size = New System.Drawing.Size(81, 13)
        Me.Lbl_CustomerType.TabIndex = 162
        Me.Lbl_CustomerType.Text = "Customer Type"
        '
        'SlcMultiCombo_CustomerType
        '
        Me.SlcMultiCombo_CustomerType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerType.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_CustomerType.MyId = ""
        Me.SlcMultiCombo_CustomerType.MyText = ""
        Me.SlcMultiCombo_CustomerType.Name = "SlcMultiCombo_CustomerType"
        Me.SlcMultiCombo_CustomerType.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustomerType.TabIndex = 0
        '
        'Tlp_HolidayList
        '
        Me.Tlp_HolidayList.AutoSize = True
        Me.Tlp_HolidayList.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_HolidayList.ColumnCount = 2
        Me.Tlp_HolidayList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_HolidayList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_HolidayList.Controls.Add(Me.Lbl_HolidayList, 0, 0)
        Me.Tlp_HolidayList.Controls.Add(Me.SlcMultiCombo_HolidayList, 1, 0)
        Me.Tlp_HolidayList.Location = New System.Drawing.Point(0, 182)
        Me.Tlp_HolidayList.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_HolidayList.Name = "Tlp_HolidayList"
        Me.Tlp_HolidayList.RowCount = 1
        Me.Tlp_HolidayList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HolidayList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HolidayList.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_HolidayList.TabIndex = 4
        '
        'Lbl_HolidayList
        '
        Me.Lbl_HolidayList.AutoSize = True
        Me.Lbl_HolidayList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_HolidayList.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_HolidayList.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_HolidayList.Name = "Lbl_HolidayList"
        Me.Lbl_HolidayList.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_HolidayList.TabIndex = 162
        Me.Lbl_HolidayList.Text = "Holiday List"
        '
        'SlcMultiCombo_HolidayList
        '
        Me.SlcMultiCombo_HolidayList.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_HolidayList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_HolidayList.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_HolidayList.MyId = ""
        Me.SlcMultiCombo_HolidayList.MyText = ""
        Me.SlcMultiCombo_HolidayList.Name = "SlcMultiCombo_HolidayList"
        Me.SlcMultiCombo_HolidayList.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_HolidayList.TabIndex = 0
        '
        'Tlp_Emp
        '
        Me.Tlp_Emp.AutoSize = True
        Me.Tlp_Emp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Emp.ColumnCount = 2
        Me.Tlp_Emp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Emp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Emp.Controls.Add(Me.Lbl_Emp, 0, 0)
        Me.Tlp_Emp.Controls.Add(Me.SlcMultiCombo_Emp, 1, 0)
        Me.Tlp_Emp.Location = New System.Drawing.Point(0, 208)
        Me.Tlp_Emp.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Emp.Name = "Tlp_Emp"
        Me.Tlp_Emp.RowCount = 1
        Me.Tlp_Emp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Emp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Emp.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Emp.TabIndex = 5
        '
        'Lbl_Emp
        '
        Me.Lbl_Emp.AutoSize = True
        Me.Lbl_Emp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Emp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Emp.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Emp.Name = "Lbl_Emp"
        Me.Lbl_Emp.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_Emp.TabIndex = 162
        Me.Lbl_Emp.Text = "Employee"
        '
        'SlcMultiCombo_Emp
        '
        Me.SlcMultiCombo_Emp.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Emp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Emp.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_Emp.MyId = ""
        Me.SlcMultiCombo_Emp.MyText = ""
        Me.SlcMultiCombo_Emp.Name = "SlcMultiCombo_Emp"
        Me.SlcMultiCombo_Emp.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Emp.TabIndex = 0
        '
        'Tlp_Allowed
        '
        Me.Tlp_Allowed.AutoSize = True
        Me.Tlp_Allowed.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Allowed.ColumnCount = 2
        Me.Tlp_Allowed.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Allowed.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Allowed.Controls.Add(Me.Cmb_Allowed, 1, 0)
        Me.Tlp_Allowed.Controls.Add(Me.Lbl_Allowed, 0, 0)
        Me.Tlp_Allowed.Location = New System.Drawing.Point(0, 234)
        Me.Tlp_Allowed.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Allowed.Name = "Tlp_Allowed"
        Me.Tlp_Allowed.RowCount = 1
        Me.Tlp_Allowed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Allowed.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Allowed.TabIndex = 6
        '
        'Cmb_Allowed
        '
        Me.Cmb_Allowed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Allowed.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Allowed.FormattingEnabled = True
        Me.Cmb_Allowed.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Allowed.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Allowed.Name = "Cmb_Allowed"
        Me.Cmb_Allowed.Size = New System.Drawing.Size(107, 21)
        Me.Cmb_Allowed.TabIndex = 0
        '
        'Lbl_Allowed
        '
        Me.Lbl_Allowed.AutoSize = True
        Me.Lbl_Allowed.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Allowed.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Allowed.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Allowed.Name = "Lbl_Allowed"
        Me.Lbl_Allowed.Size = New System.Drawing.Size(49, 13)
        Me.Lbl_Allowed.TabIndex = 189
        Me.Lbl_Allowed.Text = "Allowed"
        '
        'Tlp_Amount
        '
        Me.Tlp_Amount.AutoSize = True
        Me.Tlp_Amount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Amount.ColumnCount = 2
        Me.Tlp_Amount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Amount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Amount.Controls.Add(Me.Txt_Amount, 1, 0)
        Me.Tlp_Amount.Controls.Add(Me.Lbl_Amount, 0, 0)
        Me.Tlp_Amount.Location = New System.Drawing.Point(0, 260)
        Me.Tlp_Amount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Amount.Name = "Tlp_Amount"
        Me.Tlp_Amount.RowCount = 1
        Me.Tlp_Amount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Amount.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Amount.TabIndex = 7
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Amount.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Amount.MaxLength = 249
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.Size = New System.Drawing.Size(107, 22)
        Me.Txt_Amount.TabIndex = 0
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.AutoSize = True
        Me.Lbl_Amount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Amount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Amount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Amount.TabIndex = 189
        Me.Lbl_Amount.Text = "Amount"
        '
        'Cmd_MoveFlpMaster
        '
        Me.Cmd_MoveFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveFlpMaster.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveFlpMaster.Location = New System.Drawing.Point(-207, -28)
        Me.Cmd_MoveFlpMaster.Name = "Cmd_MoveFlpMaster"
        Me.Cmd_MoveFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveFlpMaster.TabIndex = 13062
        Me.Cmd_MoveFlpMaster.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(5, 3)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(243, 39)
        Me.Tb_Main.TabIndex = 0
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
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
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
        'Tab_List
        '
        Me.Tab_List.BackColor = System.Drawing.Color.White
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Controls.Add(Me.PBar)
        Me.Tab_List.Controls.Add(Me.Flp_List)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(802, 395)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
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
        Me.Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(8, 102)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(786, 290)
        Me.Grd_Results.TabIndex = 1
        '
        'PBar
        '
        Me.PBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar.Location = New System.Drawing.Point(8, 227)
        Me.PBar.Name = "PBar"
        Me.PBar.Size = New System.Drawing.Size(786, 22)
        Me.PBar.TabIndex = 234
        Me.PBar.Visible = False
        '
        'Flp_List
        '
        Me.Flp_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_List.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindFrom)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel10)
        Me.Flp_List.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_List.Location = New System.Drawing.Point(8, 6)
        Me.Flp_List.Name = "Flp_List"
        Me.Flp_List.Size = New System.Drawing.Size(786, 90)
        Me.Flp_List.TabIndex = 0
        '
        'Tlp_LocationFindFrom
        '
        Me.Tlp_LocationFindFrom.AutoSize = True
        Me.Tlp_LocationFindFrom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationFindFrom.ColumnCount = 2
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LocationFindFrom.Controls.Add(Me.Lbl_NameFind, 0, 0)
        Me.Tlp_LocationFindFrom.Controls.Add(Me.Txt_NameFind, 1, 0)
        Me.Tlp_LocationFindFrom.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_LocationFindFrom.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationFindFrom.Name = "Tlp_LocationFindFrom"
        Me.Tlp_LocationFindFrom.RowCount = 1
        Me.Tlp_LocationFindFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LocationFindFrom.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LocationFindFrom.TabIndex = 11
        '
        'Lbl_NameFind
        '
        Me.Lbl_NameFind.AutoSize = True
        Me.Lbl_NameFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_NameFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NameFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_NameFind.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NameFind.Name = "Lbl_NameFind"
        Me.Lbl_NameFind.Size = New System.Drawing.Size(38, 17)
        Me.Lbl_NameFind.TabIndex = 187
        Me.Lbl_NameFind.Text = "From"
        '
        'Txt_NameFind
        '
        Me.Txt_NameFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NameFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_NameFind.MaxLength = 249
        Me.Txt_NameFind.Name = "Txt_NameFind"
        Me.Txt_NameFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_NameFind.TabIndex = 34
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Cmd_ShowResults, 0, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(146, 30)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(240, 36)
        Me.TableLayoutPanel10.TabIndex = 10
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(110, 3)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 1
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(802, 395)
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(796, 389)
        Me.Grd_Setup.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(66, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 5007
        Me.Label4.Text = "Fiscal Year"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(373, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 5008
        Me.Label6.Text = "Company"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(151, 38)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(216, 28)
        Me.Cmb_FiscalYear.TabIndex = 0
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(458, 38)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 1
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(810, 34)
        Me.Lbl_FormCaption.TabIndex = 13060
        Me.Lbl_FormCaption.Text = "Employee Profile"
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
        Me.Cmd_ShowMenu.TabIndex = 13061
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Label37"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 17)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Label38"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(194, 20)
        Me.Label10.TabIndex = 190
        Me.Label10.Text = "Sub. Total (as per MRP)"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkOrange
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(3, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 25)
        Me.Label12.TabIndex = 191
        Me.Label12.Text = "Sub. Total (as per MRP)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 114.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 450.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label31, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(105, 17)
        Me.Label31.TabIndex = 192
        Me.Label31.Text = "Gain Ledger A/c."
        '
        'SlcMultiCombo3
        '
        Me.SlcMultiCombo3.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo3.Location = New System.Drawing.Point(117, 3)
        Me.SlcMultiCombo3.MyId = ""
        Me.SlcMultiCombo3.MyText = ""
        Me.SlcMultiCombo3.Name = "SlcMultiCombo3"
        Me.SlcMultiCombo3.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo3.TabIndex = 193
        '
        'Frm_EmployeeProfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(810, 511)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Txt_Id)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_EmployeeProfiles"
        Me.Text = "t"
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.Flp_Master.ResumeLayout(False)
        Me.Flp_Master.PerformLayout()
        Me.Tlp_DisplayId.ResumeLayout(False)
        Me.Tlp_DisplayId.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tlp_Employee.ResumeLayout(False)
        Me.Tlp_Employee.PerformLayout()
        Me.Tlp_LetterHead.ResumeLayout(False)
        Me.Tlp_LetterHead.PerformLayout()
        Me.Tlp_CustomerType.ResumeLayout(False)
        Me.Tlp_CustomerType.PerformLayout()
        Me.Tlp_HolidayList.ResumeLayout(False)
        Me.Tlp_HolidayList.PerformLayout()
        Me.Tlp_Emp.ResumeLayout(False)
        Me.Tlp_Emp.PerformLayout()
        Me.Tlp_Allowed.ResumeLayout(False)
        Me.Tlp_Allowed.PerformLayout()
        Me.Tlp_Amount.ResumeLayout(False)
        Me.Tlp_Amount.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tab_List.ResumeLayout(False)
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Flp_List.ResumeLayout(False)
        Me.Flp_List.PerformLayout()
        Me.Tlp_LocationFindFrom.ResumeLayout(False)
        Me.Tlp_LocationFindFrom.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
