Partial Class Frm_Vehicles
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Vehicles))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Lbl_FirstName = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Cmd_ResizeDetailPanel = New System.Windows.Forms.Button()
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
        Me.Tab_Detail = New System.Windows.Forms.TabControl()
        Me.Tab_Attachments = New System.Windows.Forms.TabPage()
        Me.Grd_Attachment = New System.Windows.Forms.DataGridView()
        Me.Tb_AddDeleteDownloadAttachment = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DownloadAttachment = New System.Windows.Forms.ToolStripButton()
        Me.ULabelX1 = New iGreen.Controls.uControls.uLabelX.uLabelX()
        Me.Cmd_ResizeFlpMaster = New System.Windows.Forms.Button()
        Me.Flp_Master = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_DisplayId = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Reg = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_Reg = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Ownership_Name = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Ownership_Address = New System.Windows.Forms.TextBox()
        Me.Tlp_Loading_Capacity = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_OldId = New System.Windows.Forms.Label()
        Me.Txt_Loading_Capacity = New System.Windows.Forms.TextBox()
        Me.Tlp_Category = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Salutation = New System.Windows.Forms.Label()
        Me.Cmb_Category = New System.Windows.Forms.ComboBox()
        Me.Tlp_Tyres = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Tyres = New System.Windows.Forms.TextBox()
        Me.Tlp_Chassis = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_SecondName = New System.Windows.Forms.Label()
        Me.Txt_Chassis = New System.Windows.Forms.TextBox()
        Me.Tlp_Engine = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PersonalEmailAddress = New System.Windows.Forms.Label()
        Me.Txt_Engine = New System.Windows.Forms.TextBox()
        Me.Tlp_Engine_Capacity = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PersonalMobilePhone = New System.Windows.Forms.Label()
        Me.Txt_Engine_Capacity = New System.Windows.Forms.TextBox()
        Me.Tlp_Cylinders = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmergencyContact = New System.Windows.Forms.Label()
        Me.Txt_Cylinders = New System.Windows.Forms.TextBox()
        Me.Tlp_Make = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmergencyContactRelation = New System.Windows.Forms.Label()
        Me.Txt_Make = New System.Windows.Forms.TextBox()
        Me.Tlp_Model = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PermanentAddress = New System.Windows.Forms.Label()
        Me.Txt_Model = New System.Windows.Forms.TextBox()
        Me.Tlp_HorsePower = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_CurrentAddress = New System.Windows.Forms.Label()
        Me.Txt_HorsePower = New System.Windows.Forms.TextBox()
        Me.Tlp_Registered_In = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NTN_No = New System.Windows.Forms.Label()
        Me.Txt_Registered_In = New System.Windows.Forms.TextBox()
        Me.Tlp_Reg_Book_Stat = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_Reg_Book_Stat = New System.Windows.Forms.TextBox()
        Me.Cmd_MovePanelDetail = New System.Windows.Forms.Button()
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
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.Tab_Detail.SuspendLayout()
        Me.Tab_Attachments.SuspendLayout()
        CType(Me.Grd_Attachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteDownloadAttachment.SuspendLayout()
        Me.Flp_Master.SuspendLayout()
        Me.Tlp_DisplayId.SuspendLayout()
        Me.Tlp_Reg.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Tlp_Loading_Capacity.SuspendLayout()
        Me.Tlp_Category.SuspendLayout()
        Me.Tlp_Tyres.SuspendLayout()
        Me.Tlp_Chassis.SuspendLayout()
        Me.Tlp_Engine.SuspendLayout()
        Me.Tlp_Engine_Capacity.SuspendLayout()
        Me.Tlp_Cylinders.SuspendLayout()
        Me.Tlp_Make.SuspendLayout()
        Me.Tlp_Model.SuspendLayout()
        Me.Tlp_HorsePower.SuspendLayout()
        Me.Tlp_Registered_In.SuspendLayout()
        Me.Tlp_Reg_Book_Stat.SuspendLayout()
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
        Me.TableLayoutPanel16.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(1193, 40)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
        '
        'Lbl_FirstName
        '
        Me.Lbl_FirstName.AutoSize = True
        Me.Lbl_FirstName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FirstName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FirstName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_FirstName.Name = "Lbl_FirstName"
        Me.Lbl_FirstName.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_FirstName.TabIndex = 171
        Me.Lbl_FirstName.Text = "Tyres"
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(173, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(80, 22)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(20, 13)
        Me.Lbl_DisplayId.TabIndex = 153
        Me.Lbl_DisplayId.Text = "Id."
        '
        'Cmd_ResizeDetailPanel
        '
        Me.Cmd_ResizeDetailPanel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeDetailPanel.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeDetailPanel.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeDetailPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeDetailPanel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeDetailPanel.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeDetailPanel.Location = New System.Drawing.Point(513, 29)
        Me.Cmd_ResizeDetailPanel.Name = "Cmd_ResizeDetailPanel"
        Me.Cmd_ResizeDetailPanel.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeDetailPanel.TabIndex = 13064
        Me.Cmd_ResizeDetailPanel.UseVisualStyleBackColor = False
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tb_Navigation.AutoSize = False
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Txt_StandingCount, Me.ToolStripLabel2, Me.Txt_StandingAt, Me.ToolStripLabel6, Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(3, 628)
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
        Me.Tab_Main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 70)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1241, 702)
        Me.Tab_Main.TabIndex = 201
        '
        'Tab_Entry
        '
        Me.Tab_Entry.BackColor = System.Drawing.Color.White
        Me.Tab_Entry.Controls.Add(Me.Tab_Detail)
        Me.Tab_Entry.Controls.Add(Me.ULabelX1)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Flp_Master)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeDetailPanel)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MovePanelDetail)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MoveFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Tb_Main)
        Me.Tab_Entry.Controls.Add(Me.Tb_Navigation)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(1233, 664)
        Me.Tab_Entry.TabIndex = 0
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'Tab_Detail
        '
        Me.Tab_Detail.Controls.Add(Me.Tab_Attachments)
        Me.Tab_Detail.Location = New System.Drawing.Point(495, 52)
        Me.Tab_Detail.Name = "Tab_Detail"
        Me.Tab_Detail.SelectedIndex = 0
        Me.Tab_Detail.Size = New System.Drawing.Size(447, 282)
        Me.Tab_Detail.TabIndex = 13068
        '
        'Tab_Attachments
        '
        Me.Tab_Attachments.BackColor = System.Drawing.Color.White
        Me.Tab_Attachments.Controls.Add(Me.Grd_Attachment)
        Me.Tab_Attachments.Controls.Add(Me.Tb_AddDeleteDownloadAttachment)
        Me.Tab_Attachments.Location = New System.Drawing.Point(4, 26)
        Me.Tab_Attachments.Name = "Tab_Attachments"
        Me.Tab_Attachments.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Attachments.Size = New System.Drawing.Size(439, 252)
        Me.Tab_Attachments.TabIndex = 4
        Me.Tab_Attachments.Text = "Attachments"
        Me.Tab_Attachments.UseVisualStyleBackColor = True
        '
        'Grd_Attachment
        '
        Me.Grd_Attachment.AllowUserToAddRows = False
        Me.Grd_Attachment.AllowUserToDeleteRows = False
        Me.Grd_Attachment.AllowUserToResizeColumns = False
        Me.Grd_Attachment.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Attachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Attachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Attachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Attachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Attachment.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Attachment.GridColor = System.Drawing.Color.White
        Me.Grd_Attachment.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Attachment.MultiSelect = False
        Me.Grd_Attachment.Name = "Grd_Attachment"
        Me.Grd_Attachment.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Attachment.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Attachment.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Attachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Attachment.ShowCellErrors = False
        Me.Grd_Attachment.ShowEditingIcon = False
        Me.Grd_Attachment.ShowRowErrors = False
        Me.Grd_Attachment.Size = New System.Drawing.Size(433, 221)
        Me.Grd_Attachment.TabIndex = 5
        Me.Grd_Attachment.TabStop = False
        '
        'Tb_AddDeleteDownloadAttachment
        '
        Me.Tb_AddDeleteDownloadAttachment.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteDownloadAttachment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddAttachment, Me.Tb_DeleteAttachment, Me.Tb_DownloadAttachment})
        Me.Tb_AddDeleteDownloadAttachment.Location = New System.Drawing.Point(3, 3)
        Me.Tb_AddDeleteDownloadAttachment.Name = "Tb_AddDeleteDownloadAttachment"
        Me.Tb_AddDeleteDownloadAttachment.Size = New System.Drawing.Size(433, 25)
        Me.Tb_AddDeleteDownloadAttachment.TabIndex = 1
        Me.Tb_AddDeleteDownloadAttachment.Text = "ToolStrip2"
        '
        'Tb_AddAttachment
        '
        Me.Tb_AddAttachment.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_AddAttachment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddAttachment.ForeColor = System.Drawing.Color.White
        Me.Tb_AddAttachment.Image = CType(resources.GetObject("Tb_AddAttachment.Image"), System.Drawing.Image)
        Me.Tb_AddAttachment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddAttachment.Name = "Tb_AddAttachment"
        Me.Tb_AddAttachment.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddAttachment.Text = "Add"
        '
        'Tb_DeleteAttachment
        '
        Me.Tb_DeleteAttachment.BackColor = System.Drawing.Color.OldLace
        Me.Tb_DeleteAttachment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteAttachment.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_DeleteAttachment.Image = CType(resources.GetObject("Tb_DeleteAttachment.Image"), System.Drawing.Image)
        Me.Tb_DeleteAttachment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteAttachment.Name = "Tb_DeleteAttachment"
        Me.Tb_DeleteAttachment.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteAttachment.Text = "Delete"
        '
        'Tb_DownloadAttachment
        '
        Me.Tb_DownloadAttachment.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_DownloadAttachment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DownloadAttachment.ForeColor = System.Drawing.Color.White
        Me.Tb_DownloadAttachment.Image = CType(resources.GetObject("Tb_DownloadAttachment.Image"), System.Drawing.Image)
        Me.Tb_DownloadAttachment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DownloadAttachment.Name = "Tb_DownloadAttachment"
        Me.Tb_DownloadAttachment.Size = New System.Drawing.Size(65, 22)
        Me.Tb_DownloadAttachment.Text = "D&ownload"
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
        Me.Cmd_ResizeFlpMaster.Location = New System.Drawing.Point(27, 64)
        Me.Cmd_ResizeFlpMaster.Name = "Cmd_ResizeFlpMaster"
        Me.Cmd_ResizeFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeFlpMaster.TabIndex = 13065
        Me.Cmd_ResizeFlpMaster.UseVisualStyleBackColor = False
        '
        'Flp_Master
        '
        Me.Flp_Master.Controls.Add(Me.Tlp_DisplayId)
        Me.Flp_Master.Controls.Add(Me.Tlp_Reg)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel1)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel4)
        Me.Flp_Master.Controls.Add(Me.Tlp_Loading_Capacity)
        Me.Flp_Master.Controls.Add(Me.Tlp_Category)
        Me.Flp_Master.Controls.Add(Me.Tlp_Tyres)
        Me.Flp_Master.Controls.Add(Me.Tlp_Chassis)
        Me.Flp_Master.Controls.Add(Me.Tlp_Engine)
        Me.Flp_Master.Controls.Add(Me.Tlp_Engine_Capacity)
        Me.Flp_Master.Controls.Add(Me.Tlp_Cylinders)
        Me.Flp_Master.Controls.Add(Me.Tlp_Make)
        Me.Flp_Master.Controls.Add(Me.Tlp_Model)
        Me.Flp_Master.Controls.Add(Me.Tlp_HorsePower)
        Me.Flp_Master.Controls.Add(Me.Tlp_Registered_In)
        Me.Flp_Master.Controls.Add(Me.Tlp_Reg_Book_Stat)
        Me.Flp_Master.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Master.Location = New System.Drawing.Point(9, 87)
        Me.Flp_Master.Name = "Flp_Master"
        Me.Flp_Master.Size = New System.Drawing.Size(467, 479)
        Me.Flp_Master.TabIndex = 13066
        '
        'Tlp_DisplayId
        '
        Me.Tlp_DisplayId.AutoSize = True
        Me.Tlp_DisplayId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DisplayId.ColumnCount = 2
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DisplayId.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_DisplayId.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_DisplayId.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_DisplayId.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DisplayId.Name = "Tlp_DisplayId"
        Me.Tlp_DisplayId.RowCount = 1
        Me.Tlp_DisplayId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DisplayId.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_DisplayId.TabIndex = 0
        '
        'Tlp_Reg
        '
        Me.Tlp_Reg.AutoSize = True
        Me.Tlp_Reg.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Reg.ColumnCount = 2
        Me.Tlp_Reg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Reg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Reg.Controls.Add(Me.Label2, 0, 0)
        Me.Tlp_Reg.Controls.Add(Me.Txt_Reg, 1, 0)
        Me.Tlp_Reg.Location = New System.Drawing.Point(0, 26)
        Me.Tlp_Reg.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Reg.Name = "Tlp_Reg"
        Me.Tlp_Reg.RowCount = 1
        Me.Tlp_Reg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Reg.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Reg.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 171
        Me.Label2.Text = "Registration No."
        '
        'Txt_Reg
        '
        Me.Txt_Reg.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Reg.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Reg.MaxLength = 249
        Me.Txt_Reg.Name = "Txt_Reg"
        Me.Txt_Reg.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Reg.TabIndex = 33
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Ownership_Name, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 52)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(455, 26)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Owner Name"
        '
        'Txt_Ownership_Name
        '
        Me.Txt_Ownership_Name.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ownership_Name.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Ownership_Name.MaxLength = 249
        Me.Txt_Ownership_Name.Name = "Txt_Ownership_Name"
        Me.Txt_Ownership_Name.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Ownership_Name.TabIndex = 33
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_Ownership_Address, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 78)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(455, 26)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 171
        Me.Label5.Text = "Owner Address"
        '
        'Txt_Ownership_Address
        '
        Me.Txt_Ownership_Address.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ownership_Address.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Ownership_Address.MaxLength = 249
        Me.Txt_Ownership_Address.Name = "Txt_Ownership_Address"
        Me.Txt_Ownership_Address.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Ownership_Address.TabIndex = 33
        '
        'Tlp_Loading_Capacity
        '
        Me.Tlp_Loading_Capacity.AutoSize = True
        Me.Tlp_Loading_Capacity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Loading_Capacity.ColumnCount = 2
        Me.Tlp_Loading_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Loading_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Loading_Capacity.Controls.Add(Me.Lbl_OldId, 0, 0)
        Me.Tlp_Loading_Capacity.Controls.Add(Me.Txt_Loading_Capacity, 1, 0)
        Me.Tlp_Loading_Capacity.Location = New System.Drawing.Point(0, 104)
        Me.Tlp_Loading_Capacity.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Loading_Capacity.Name = "Tlp_Loading_Capacity"
        Me.Tlp_Loading_Capacity.RowCount = 1
        Me.Tlp_Loading_Capacity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Loading_Capacity.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Loading_Capacity.TabIndex = 3
        '
        'Lbl_OldId
        '
        Me.Lbl_OldId.AutoSize = True
        Me.Lbl_OldId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OldId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OldId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OldId.Name = "Lbl_OldId"
        Me.Lbl_OldId.Size = New System.Drawing.Size(95, 13)
        Me.Lbl_OldId.TabIndex = 171
        Me.Lbl_OldId.Text = "Loading Capacity"
        '
        'Txt_Loading_Capacity
        '
        Me.Txt_Loading_Capacity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Loading_Capacity.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Loading_Capacity.MaxLength = 249
        Me.Txt_Loading_Capacity.Name = "Txt_Loading_Capacity"
        Me.Txt_Loading_Capacity.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Loading_Capacity.TabIndex = 33
        '
        'Tlp_Category
        '
        Me.Tlp_Category.AutoSize = True
        Me.Tlp_Category.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Category.ColumnCount = 2
        Me.Tlp_Category.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Category.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Category.Controls.Add(Me.Lbl_Salutation, 0, 0)
        Me.Tlp_Category.Controls.Add(Me.Cmb_Category, 1, 0)
        Me.Tlp_Category.Location = New System.Drawing.Point(0, 130)
        Me.Tlp_Category.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Category.Name = "Tlp_Category"
        Me.Tlp_Category.RowCount = 1
        Me.Tlp_Category.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Category.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Category.TabIndex = 4
        '
        'Lbl_Salutation
        '
        Me.Lbl_Salutation.AutoSize = True
        Me.Lbl_Salutation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Salutation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Salutation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Salutation.Name = "Lbl_Salutation"
        Me.Lbl_Salutation.Size = New System.Drawing.Size(53, 13)
        Me.Lbl_Salutation.TabIndex = 171
        Me.Lbl_Salutation.Text = "Category"
        '
        'Cmb_Category
        '
        Me.Cmb_Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_Category.FormattingEnabled = True
        Me.Cmb_Category.Items.AddRange(New Object() {"Mr.", "Miss.", "Mrs.", "Ms.", "Brig.", "Dr.", "Madam."})
        Me.Cmb_Category.Location = New System.Drawing.Point(173, 3)
        Me.Cmb_Category.Name = "Cmb_Category"
        Me.Cmb_Category.Size = New System.Drawing.Size(136, 21)
        Me.Cmb_Category.TabIndex = 34
        '
        'Tlp_Tyres
        '
        Me.Tlp_Tyres.AutoSize = True
        Me.Tlp_Tyres.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Tyres.ColumnCount = 2
        Me.Tlp_Tyres.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Tyres.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Tyres.Controls.Add(Me.Lbl_FirstName, 0, 0)
        Me.Tlp_Tyres.Controls.Add(Me.Txt_Tyres, 1, 0)
        Me.Tlp_Tyres.Location = New System.Drawing.Point(0, 156)
        Me.Tlp_Tyres.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Tyres.Name = "Tlp_Tyres"
        Me.Tlp_Tyres.RowCount = 1
        Me.Tlp_Tyres.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Tyres.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Tyres.TabIndex = 5
        '
        'Txt_Tyres
        '
        Me.Txt_Tyres.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tyres.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Tyres.MaxLength = 249
        Me.Txt_Tyres.Name = "Txt_Tyres"
        Me.Txt_Tyres.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Tyres.TabIndex = 33
        '
        'Tlp_Chassis
        '
        Me.Tlp_Chassis.AutoSize = True
        Me.Tlp_Chassis.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Chassis.ColumnCount = 2
        Me.Tlp_Chassis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Chassis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Chassis.Controls.Add(Me.Lbl_SecondName, 0, 0)
        Me.Tlp_Chassis.Controls.Add(Me.Txt_Chassis, 1, 0)
        Me.Tlp_Chassis.Location = New System.Drawing.Point(0, 182)
        Me.Tlp_Chassis.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Chassis.Name = "Tlp_Chassis"
        Me.Tlp_Chassis.RowCount = 1
        Me.Tlp_Chassis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Chassis.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Chassis.TabIndex = 6
        '
        'Lbl_SecondName
        '
        Me.Lbl_SecondName.AutoSize = True
        Me.Lbl_SecondName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SecondName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SecondName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SecondName.Name = "Lbl_SecondName"
        Me.Lbl_SecondName.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_SecondName.TabIndex = 171
        Me.Lbl_SecondName.Text = "Chassis"
        '
        'Txt_Chassis
        '
        Me.Txt_Chassis.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Chassis.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Chassis.MaxLength = 249
        Me.Txt_Chassis.Name = "Txt_Chassis"
        Me.Txt_Chassis.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Chassis.TabIndex = 33
        '
        'Tlp_Engine
        '
        Me.Tlp_Engine.AutoSize = True
        Me.Tlp_Engine.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Engine.ColumnCount = 2
        Me.Tlp_Engine.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Engine.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Engine.Controls.Add(Me.Lbl_PersonalEmailAddress, 0, 0)
        Me.Tlp_Engine.Controls.Add(Me.Txt_Engine, 1, 0)
        Me.Tlp_Engine.Location = New System.Drawing.Point(0, 208)
        Me.Tlp_Engine.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Engine.Name = "Tlp_Engine"
        Me.Tlp_Engine.RowCount = 1
        Me.Tlp_Engine.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Engine.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Engine.TabIndex = 7
        '
        'Lbl_PersonalEmailAddress
        '
        Me.Lbl_PersonalEmailAddress.AutoSize = True
        Me.Lbl_PersonalEmailAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PersonalEmailAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PersonalEmailAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PersonalEmailAddress.Name = "Lbl_PersonalEmailAddress"
        Me.Lbl_PersonalEmailAddress.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_PersonalEmailAddress.TabIndex = 171
        Me.Lbl_PersonalEmailAddress.Text = "Engine"
        '
        'Txt_Engine
        '
        Me.Txt_Engine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Engine.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Engine.MaxLength = 249
        Me.Txt_Engine.Name = "Txt_Engine"
        Me.Txt_Engine.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Engine.TabIndex = 33
        '
        'Tlp_Engine_Capacity
        '
        Me.Tlp_Engine_Capacity.AutoSize = True
        Me.Tlp_Engine_Capacity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Engine_Capacity.ColumnCount = 2
        Me.Tlp_Engine_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Engine_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Engine_Capacity.Controls.Add(Me.Lbl_PersonalMobilePhone, 0, 0)
        Me.Tlp_Engine_Capacity.Controls.Add(Me.Txt_Engine_Capacity, 1, 0)
        Me.Tlp_Engine_Capacity.Location = New System.Drawing.Point(0, 234)
        Me.Tlp_Engine_Capacity.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Engine_Capacity.Name = "Tlp_Engine_Capacity"
        Me.Tlp_Engine_Capacity.RowCount = 1
        Me.Tlp_Engine_Capacity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Engine_Capacity.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Engine_Capacity.TabIndex = 8
        '
        'Lbl_PersonalMobilePhone
        '
        Me.Lbl_PersonalMobilePhone.AutoSize = True
        Me.Lbl_PersonalMobilePhone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PersonalMobilePhone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PersonalMobilePhone.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PersonalMobilePhone.Name = "Lbl_PersonalMobilePhone"
        Me.Lbl_PersonalMobilePhone.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_PersonalMobilePhone.TabIndex = 171
        Me.Lbl_PersonalMobilePhone.Text = "Engine Capacity"
        '
        'Txt_Engine_Capacity
        '
        Me.Txt_Engine_Capacity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Engine_Capacity.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Engine_Capacity.MaxLength = 249
        Me.Txt_Engine_Capacity.Name = "Txt_Engine_Capacity"
        Me.Txt_Engine_Capacity.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Engine_Capacity.TabIndex = 33
        '
        'Tlp_Cylinders
        '
        Me.Tlp_Cylinders.AutoSize = True
        Me.Tlp_Cylinders.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Cylinders.ColumnCount = 2
        Me.Tlp_Cylinders.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Cylinders.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Cylinders.Controls.Add(Me.Lbl_EmergencyContact, 0, 0)
        Me.Tlp_Cylinders.Controls.Add(Me.Txt_Cylinders, 1, 0)
        Me.Tlp_Cylinders.Location = New System.Drawing.Point(0, 260)
        Me.Tlp_Cylinders.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Cylinders.Name = "Tlp_Cylinders"
        Me.Tlp_Cylinders.RowCount = 1
        Me.Tlp_Cylinders.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Cylinders.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Cylinders.TabIndex = 9
        '
        'Lbl_EmergencyContact
        '
        Me.Lbl_EmergencyContact.AutoSize = True
        Me.Lbl_EmergencyContact.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmergencyContact.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmergencyContact.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmergencyContact.Name = "Lbl_EmergencyContact"
        Me.Lbl_EmergencyContact.Size = New System.Drawing.Size(54, 13)
        Me.Lbl_EmergencyContact.TabIndex = 171
        Me.Lbl_EmergencyContact.Text = "Cylinders"
        '
        'Txt_Cylinders
        '
        Me.Txt_Cylinders.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Cylinders.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Cylinders.MaxLength = 249
        Me.Txt_Cylinders.Name = "Txt_Cylinders"
        Me.Txt_Cylinders.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Cylinders.TabIndex = 33
        '
        'Tlp_Make
        '
        Me.Tlp_Make.AutoSize = True
        Me.Tlp_Make.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Make.ColumnCount = 2
        Me.Tlp_Make.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Make.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Make.Controls.Add(Me.Lbl_EmergencyContactRelation, 0, 0)
        Me.Tlp_Make.Controls.Add(Me.Txt_Make, 1, 0)
        Me.Tlp_Make.Location = New System.Drawing.Point(0, 286)
        Me.Tlp_Make.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Make.Name = "Tlp_Make"
        Me.Tlp_Make.RowCount = 1
        Me.Tlp_Make.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Make.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Make.TabIndex = 10
        '
        'Lbl_EmergencyContactRelation
        '
        Me.Lbl_EmergencyContactRelation.AutoSize = True
        Me.Lbl_EmergencyContactRelation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmergencyContactRelation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmergencyContactRelation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmergencyContactRelation.Name = "Lbl_EmergencyContactRelation"
        Me.Lbl_EmergencyContactRelation.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_EmergencyContactRelation.TabIndex = 171
        Me.Lbl_EmergencyContactRelation.Text = "Make"
        '
        'Txt_Make
        '
        Me.Txt_Make.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Make.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Make.MaxLength = 249
        Me.Txt_Make.Name = "Txt_Make"
        Me.Txt_Make.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Make.TabIndex = 33
        '
        'Tlp_Model
        '
        Me.Tlp_Model.AutoSize = True
        Me.Tlp_Model.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Model.ColumnCount = 2
        Me.Tlp_Model.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Model.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Model.Controls.Add(Me.Lbl_PermanentAddress, 0, 0)
        Me.Tlp_Model.Controls.Add(Me.Txt_Model, 1, 0)
        Me.Tlp_Model.Location = New System.Drawing.Point(0, 312)
        Me.Tlp_Model.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Model.Name = "Tlp_Model"
        Me.Tlp_Model.RowCount = 1
        Me.Tlp_Model.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Model.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Model.TabIndex = 11
        '
        'Lbl_PermanentAddress
        '
        Me.Lbl_PermanentAddress.AutoSize = True
        Me.Lbl_PermanentAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PermanentAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PermanentAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PermanentAddress.Name = "Lbl_PermanentAddress"
        Me.Lbl_PermanentAddress.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_PermanentAddress.TabIndex = 171
        Me.Lbl_PermanentAddress.Text = "Model"
        '
        'Txt_Model
        '
        Me.Txt_Model.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Model.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Model.MaxLength = 249
        Me.Txt_Model.Name = "Txt_Model"
        Me.Txt_Model.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Model.TabIndex = 33
        '
        'Tlp_HorsePower
        '
        Me.Tlp_HorsePower.AutoSize = True
        Me.Tlp_HorsePower.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_HorsePower.ColumnCount = 2
        Me.Tlp_HorsePower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_HorsePower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_HorsePower.Controls.Add(Me.Lbl_CurrentAddress, 0, 0)
        Me.Tlp_HorsePower.Controls.Add(Me.Txt_HorsePower, 1, 0)
        Me.Tlp_HorsePower.Location = New System.Drawing.Point(0, 338)
        Me.Tlp_HorsePower.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_HorsePower.Name = "Tlp_HorsePower"
        Me.Tlp_HorsePower.RowCount = 1
        Me.Tlp_HorsePower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HorsePower.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_HorsePower.TabIndex = 12
        '
        'Lbl_CurrentAddress
        '
        Me.Lbl_CurrentAddress.AutoSize = True
        Me.Lbl_CurrentAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CurrentAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CurrentAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CurrentAddress.Name = "Lbl_CurrentAddress"
        Me.Lbl_CurrentAddress.Size = New System.Drawing.Size(69, 13)
        Me.Lbl_CurrentAddress.TabIndex = 171
        Me.Lbl_CurrentAddress.Text = "HorsePower"
        '
        'Txt_HorsePower
        '
        Me.Txt_HorsePower.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_HorsePower.Location = New System.Drawing.Point(173, 3)
        Me.Txt_HorsePower.MaxLength = 249
        Me.Txt_HorsePower.Name = "Txt_HorsePower"
        Me.Txt_HorsePower.Size = New System.Drawing.Size(279, 22)
        Me.Txt_HorsePower.TabIndex = 33
        '
        'Tlp_Registered_In
        '
        Me.Tlp_Registered_In.AutoSize = True
        Me.Tlp_Registered_In.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Registered_In.ColumnCount = 2
        Me.Tlp_Registered_In.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Registered_In.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Registered_In.Controls.Add(Me.Lbl_NTN_No, 0, 0)
        Me.Tlp_Registered_In.Controls.Add(Me.Txt_Registered_In, 1, 0)
        Me.Tlp_Registered_In.Location = New System.Drawing.Point(0, 364)
        Me.Tlp_Registered_In.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Registered_In.Name = "Tlp_Registered_In"
        Me.Tlp_Registered_In.RowCount = 1
        Me.Tlp_Registered_In.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Registered_In.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Registered_In.TabIndex = 14
        '
        'Lbl_NTN_No
        '
        Me.Lbl_NTN_No.AutoSize = True
        Me.Lbl_NTN_No.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NTN_No.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NTN_No.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NTN_No.Name = "Lbl_NTN_No"
        Me.Lbl_NTN_No.Size = New System.Drawing.Size(75, 13)
        Me.Lbl_NTN_No.TabIndex = 171
        Me.Lbl_NTN_No.Text = "Registered In"
        '
        'Txt_Registered_In
        '
        Me.Txt_Registered_In.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Registered_In.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Registered_In.MaxLength = 249
        Me.Txt_Registered_In.Name = "Txt_Registered_In"
        Me.Txt_Registered_In.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Registered_In.TabIndex = 33
        '
        'Tlp_Reg_Book_Stat
        '
        Me.Tlp_Reg_Book_Stat.AutoSize = True
        Me.Tlp_Reg_Book_Stat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Reg_Book_Stat.ColumnCount = 2
        Me.Tlp_Reg_Book_Stat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Reg_Book_Stat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Reg_Book_Stat.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp_Reg_Book_Stat.Controls.Add(Me.Txt_Reg_Book_Stat, 1, 0)
        Me.Tlp_Reg_Book_Stat.Location = New System.Drawing.Point(0, 390)
        Me.Tlp_Reg_Book_Stat.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Reg_Book_Stat.Name = "Tlp_Reg_Book_Stat"
        Me.Tlp_Reg_Book_Stat.RowCount = 1
        Me.Tlp_Reg_Book_Stat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Reg_Book_Stat.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Reg_Book_Stat.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "Reg Book Stat"
        '
        'Txt_Reg_Book_Stat
        '
        Me.Txt_Reg_Book_Stat.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Reg_Book_Stat.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Reg_Book_Stat.MaxLength = 249
        Me.Txt_Reg_Book_Stat.Name = "Txt_Reg_Book_Stat"
        Me.Txt_Reg_Book_Stat.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Reg_Book_Stat.TabIndex = 33
        '
        'Cmd_MovePanelDetail
        '
        Me.Cmd_MovePanelDetail.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MovePanelDetail.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MovePanelDetail.FlatAppearance.BorderSize = 0
        Me.Cmd_MovePanelDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MovePanelDetail.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MovePanelDetail.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MovePanelDetail.Location = New System.Drawing.Point(495, 29)
        Me.Cmd_MovePanelDetail.Name = "Cmd_MovePanelDetail"
        Me.Cmd_MovePanelDetail.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MovePanelDetail.TabIndex = 13063
        Me.Cmd_MovePanelDetail.UseVisualStyleBackColor = False
        '
        'Cmd_MoveFlpMaster
        '
        Me.Cmd_MoveFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveFlpMaster.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveFlpMaster.Location = New System.Drawing.Point(9, 64)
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
        Me.Tab_List.Size = New System.Drawing.Size(1233, 664)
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1222, 559)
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
        Me.Tab_Setup.Size = New System.Drawing.Size(1233, 664)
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1227, 658)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1241, 34)
        Me.Lbl_FormCaption.TabIndex = 13060
        Me.Lbl_FormCaption.Text = "Departments"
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
        Me.SlcMultiCombo3.MyId = CType("", Object)
        Me.SlcMultiCombo3.MyText = CType("", Object)
        Me.SlcMultiCombo3.Name = "SlcMultiCombo3"
        Me.SlcMultiCombo3.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo3.TabIndex = 193
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(3, 315)
        Me.TextBox7.MaxLength = 249
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(279, 22)
        Me.TextBox7.TabIndex = 35
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.AutoSize = True
        Me.TableLayoutPanel16.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel16.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 26)
        Me.Label15.TabIndex = 171
        Me.Label15.Text = "Permanent Address Owned"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"No", "Yes"})
        Me.ComboBox3.Location = New System.Drawing.Point(104, 3)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(136, 23)
        Me.ComboBox3.TabIndex = 34
        '
        'Frm_Vehicles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1241, 780)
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
        Me.Name = "Frm_Vehicles"
        Me.Text = "t"
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.Tab_Detail.ResumeLayout(False)
        Me.Tab_Attachments.ResumeLayout(False)
        Me.Tab_Attachments.PerformLayout()
        CType(Me.Grd_Attachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteDownloadAttachment.ResumeLayout(False)
        Me.Tb_AddDeleteDownloadAttachment.PerformLayout()
        Me.Flp_Master.ResumeLayout(False)
        Me.Flp_Master.PerformLayout()
        Me.Tlp_DisplayId.ResumeLayout(False)
        Me.Tlp_DisplayId.PerformLayout()
        Me.Tlp_Reg.ResumeLayout(False)
        Me.Tlp_Reg.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Tlp_Loading_Capacity.ResumeLayout(False)
        Me.Tlp_Loading_Capacity.PerformLayout()
        Me.Tlp_Category.ResumeLayout(False)
        Me.Tlp_Category.PerformLayout()
        Me.Tlp_Tyres.ResumeLayout(False)
        Me.Tlp_Tyres.PerformLayout()
        Me.Tlp_Chassis.ResumeLayout(False)
        Me.Tlp_Chassis.PerformLayout()
        Me.Tlp_Engine.ResumeLayout(False)
        Me.Tlp_Engine.PerformLayout()
        Me.Tlp_Engine_Capacity.ResumeLayout(False)
        Me.Tlp_Engine_Capacity.PerformLayout()
        Me.Tlp_Cylinders.ResumeLayout(False)
        Me.Tlp_Cylinders.PerformLayout()
        Me.Tlp_Make.ResumeLayout(False)
        Me.Tlp_Make.PerformLayout()
        Me.Tlp_Model.ResumeLayout(False)
        Me.Tlp_Model.PerformLayout()
        Me.Tlp_HorsePower.ResumeLayout(False)
        Me.Tlp_HorsePower.PerformLayout()
        Me.Tlp_Registered_In.ResumeLayout(False)
        Me.Tlp_Registered_In.PerformLayout()
        Me.Tlp_Reg_Book_Stat.ResumeLayout(False)
        Me.Tlp_Reg_Book_Stat.PerformLayout()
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
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
