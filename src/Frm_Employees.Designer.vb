Partial Class Frm_Employees
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Employees))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Tab_Qualification = New System.Windows.Forms.TabPage()
        Me.Grd_Qualification = New System.Windows.Forms.DataGridView()
        Me.Tb_AddDeleteEditQualification = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddQualification = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteQualification = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditQualification = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Experience = New System.Windows.Forms.TabPage()
        Me.Grd_Experience = New System.Windows.Forms.DataGridView()
        Me.Tb_AddDeleteEditExperience = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddExperience = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteExperience = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditExperience = New System.Windows.Forms.ToolStripButton()
        Me.Tab_OtherHeads = New System.Windows.Forms.TabPage()
        Me.Grd_OtherDetails = New System.Windows.Forms.DataGridView()
        Me.Tb_AddDeleteEditOtherDetails = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddOtherDetail = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteOtherDetail = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditOtherDetail = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Resignation = New System.Windows.Forms.TabPage()
        Me.Grd_Resignation = New System.Windows.Forms.DataGridView()
        Me.Tb_AddDeleteEditResignation = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddResignation = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteResignation = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditResignation = New System.Windows.Forms.ToolStripButton()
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
        Me.Tlp_OldId = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_OldId = New System.Windows.Forms.Label()
        Me.Txt_OldId = New System.Windows.Forms.TextBox()
        Me.Tlp_Salutation = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Salutation = New System.Windows.Forms.Label()
        Me.Cmb_Salutation = New System.Windows.Forms.ComboBox()
        Me.Tlp_FirstName = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_FirstName = New System.Windows.Forms.TextBox()
        Me.Tlp_SecondName = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_SecondName = New System.Windows.Forms.Label()
        Me.Txt_SecondName = New System.Windows.Forms.TextBox()
        Me.Tlp_DOB = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_DOB = New System.Windows.Forms.Label()
        Me.Dt_DOB = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_Gender = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Gender = New System.Windows.Forms.Label()
        Me.Cmb_Gender = New System.Windows.Forms.ComboBox()
        Me.Tlp_PersonalEmailAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PersonalEmailAddress = New System.Windows.Forms.Label()
        Me.Txt_PersonalEmailAddress = New System.Windows.Forms.TextBox()
        Me.Tlp_PersonalMobilePhone = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PersonalMobilePhone = New System.Windows.Forms.Label()
        Me.Txt_PersonalMobilePhone = New System.Windows.Forms.TextBox()
        Me.Tlp_EmergencyContact = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmergencyContact = New System.Windows.Forms.Label()
        Me.Txt_EmergencyContact = New System.Windows.Forms.TextBox()
        Me.Tlp_EmergencyContactRelation = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmergencyContactRelation = New System.Windows.Forms.Label()
        Me.Txt_EmergencyContactRelation = New System.Windows.Forms.TextBox()
        Me.Tlp_PermanentAddress_Type = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PermanentAddress_Type = New System.Windows.Forms.Label()
        Me.Cmb_PermanentAddress_Type = New System.Windows.Forms.ComboBox()
        Me.Tlp_PermanentAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PermanentAddress = New System.Windows.Forms.Label()
        Me.Txt_PermanentAddress = New System.Windows.Forms.TextBox()
        Me.Tlp_CurrentAddress_Type = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_CurrentAddress_Type = New System.Windows.Forms.Label()
        Me.Cmb_CurrentAddress_Type = New System.Windows.Forms.ComboBox()
        Me.Tlp_CurrentAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_CurrentAddress = New System.Windows.Forms.Label()
        Me.Txt_CurrentAddress = New System.Windows.Forms.TextBox()
        Me.Tlp_BloodGroup = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_BloodGroup = New System.Windows.Forms.Label()
        Me.Cmb_BloodGroup = New System.Windows.Forms.ComboBox()
        Me.Tlp_NTN_No = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NTN_No = New System.Windows.Forms.Label()
        Me.Txt_NTN_No = New System.Windows.Forms.TextBox()
        Me.Tlp_CNIC = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_CNIC_No = New System.Windows.Forms.TextBox()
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
        Me.Tab_Qualification.SuspendLayout()
        CType(Me.Grd_Qualification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteEditQualification.SuspendLayout()
        Me.Tab_Experience.SuspendLayout()
        CType(Me.Grd_Experience, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteEditExperience.SuspendLayout()
        Me.Tab_OtherHeads.SuspendLayout()
        CType(Me.Grd_OtherDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteEditOtherDetails.SuspendLayout()
        Me.Tab_Resignation.SuspendLayout()
        CType(Me.Grd_Resignation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteEditResignation.SuspendLayout()
        Me.Tab_Attachments.SuspendLayout()
        CType(Me.Grd_Attachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteDownloadAttachment.SuspendLayout()
        Me.Flp_Master.SuspendLayout()
        Me.Tlp_DisplayId.SuspendLayout()
        Me.Tlp_OldId.SuspendLayout()
        Me.Tlp_Salutation.SuspendLayout()
        Me.Tlp_FirstName.SuspendLayout()
        Me.Tlp_SecondName.SuspendLayout()
        Me.Tlp_DOB.SuspendLayout()
        Me.Tlp_Gender.SuspendLayout()
        Me.Tlp_PersonalEmailAddress.SuspendLayout()
        Me.Tlp_PersonalMobilePhone.SuspendLayout()
        Me.Tlp_EmergencyContact.SuspendLayout()
        Me.Tlp_EmergencyContactRelation.SuspendLayout()
        Me.Tlp_PermanentAddress_Type.SuspendLayout()
        Me.Tlp_PermanentAddress.SuspendLayout()
        Me.Tlp_CurrentAddress_Type.SuspendLayout()
        Me.Tlp_CurrentAddress.SuspendLayout()
        Me.Tlp_BloodGroup.SuspendLayout()
        Me.Tlp_NTN_No.SuspendLayout()
        Me.Tlp_CNIC.SuspendLayout()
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
        Me.Lbl_FirstName.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_FirstName.TabIndex = 171
        Me.Lbl_FirstName.Text = "First Name"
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
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_DisplayId.TabIndex = 153
        Me.Lbl_DisplayId.Text = "Emp. #"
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
        Me.Tab_Detail.Controls.Add(Me.Tab_Qualification)
        Me.Tab_Detail.Controls.Add(Me.Tab_Experience)
        Me.Tab_Detail.Controls.Add(Me.Tab_OtherHeads)
        Me.Tab_Detail.Controls.Add(Me.Tab_Resignation)
        Me.Tab_Detail.Controls.Add(Me.Tab_Attachments)
        Me.Tab_Detail.Location = New System.Drawing.Point(495, 52)
        Me.Tab_Detail.Name = "Tab_Detail"
        Me.Tab_Detail.SelectedIndex = 0
        Me.Tab_Detail.Size = New System.Drawing.Size(447, 282)
        Me.Tab_Detail.TabIndex = 13068
        '
        'Tab_Qualification
        '
        Me.Tab_Qualification.BackColor = System.Drawing.Color.White
        Me.Tab_Qualification.Controls.Add(Me.Grd_Qualification)
        Me.Tab_Qualification.Controls.Add(Me.Tb_AddDeleteEditQualification)
        Me.Tab_Qualification.Location = New System.Drawing.Point(4, 26)
        Me.Tab_Qualification.Name = "Tab_Qualification"
        Me.Tab_Qualification.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Qualification.Size = New System.Drawing.Size(439, 252)
        Me.Tab_Qualification.TabIndex = 0
        Me.Tab_Qualification.Text = "Qualification"
        Me.Tab_Qualification.UseVisualStyleBackColor = True
        '
        'Grd_Qualification
        '
        Me.Grd_Qualification.AllowUserToAddRows = False
        Me.Grd_Qualification.AllowUserToDeleteRows = False
        Me.Grd_Qualification.AllowUserToResizeColumns = False
        Me.Grd_Qualification.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Qualification.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Qualification.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Qualification.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Qualification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Qualification.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Qualification.GridColor = System.Drawing.Color.White
        Me.Grd_Qualification.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Qualification.MultiSelect = False
        Me.Grd_Qualification.Name = "Grd_Qualification"
        Me.Grd_Qualification.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Qualification.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Qualification.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Qualification.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Qualification.ShowCellErrors = False
        Me.Grd_Qualification.ShowEditingIcon = False
        Me.Grd_Qualification.ShowRowErrors = False
        Me.Grd_Qualification.Size = New System.Drawing.Size(433, 221)
        Me.Grd_Qualification.TabIndex = 2
        Me.Grd_Qualification.TabStop = False
        '
        'Tb_AddDeleteEditQualification
        '
        Me.Tb_AddDeleteEditQualification.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditQualification.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddQualification, Me.Tb_DeleteQualification, Me.Tb_EditQualification})
        Me.Tb_AddDeleteEditQualification.Location = New System.Drawing.Point(3, 3)
        Me.Tb_AddDeleteEditQualification.Name = "Tb_AddDeleteEditQualification"
        Me.Tb_AddDeleteEditQualification.Size = New System.Drawing.Size(433, 25)
        Me.Tb_AddDeleteEditQualification.TabIndex = 0
        Me.Tb_AddDeleteEditQualification.Text = "ToolStrip2"
        '
        'Tb_AddQualification
        '
        Me.Tb_AddQualification.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_AddQualification.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddQualification.ForeColor = System.Drawing.Color.White
        Me.Tb_AddQualification.Image = CType(resources.GetObject("Tb_AddQualification.Image"), System.Drawing.Image)
        Me.Tb_AddQualification.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddQualification.Name = "Tb_AddQualification"
        Me.Tb_AddQualification.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddQualification.Text = "&Add"
        '
        'Tb_DeleteQualification
        '
        Me.Tb_DeleteQualification.BackColor = System.Drawing.Color.OldLace
        Me.Tb_DeleteQualification.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteQualification.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_DeleteQualification.Image = CType(resources.GetObject("Tb_DeleteQualification.Image"), System.Drawing.Image)
        Me.Tb_DeleteQualification.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteQualification.Name = "Tb_DeleteQualification"
        Me.Tb_DeleteQualification.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteQualification.Text = "&Delete"
        '
        'Tb_EditQualification
        '
        Me.Tb_EditQualification.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_EditQualification.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditQualification.ForeColor = System.Drawing.Color.White
        Me.Tb_EditQualification.Image = CType(resources.GetObject("Tb_EditQualification.Image"), System.Drawing.Image)
        Me.Tb_EditQualification.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditQualification.Name = "Tb_EditQualification"
        Me.Tb_EditQualification.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditQualification.Text = "&Edit"
        '
        'Tab_Experience
        '
        Me.Tab_Experience.BackColor = System.Drawing.Color.White
        Me.Tab_Experience.Controls.Add(Me.Grd_Experience)
        Me.Tab_Experience.Controls.Add(Me.Tb_AddDeleteEditExperience)
        Me.Tab_Experience.Location = New System.Drawing.Point(4, 26)
        Me.Tab_Experience.Name = "Tab_Experience"
        Me.Tab_Experience.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Experience.Size = New System.Drawing.Size(439, 252)
        Me.Tab_Experience.TabIndex = 1
        Me.Tab_Experience.Text = "Experience"
        Me.Tab_Experience.UseVisualStyleBackColor = True
        '
        'Grd_Experience
        '
        Me.Grd_Experience.AllowUserToAddRows = False
        Me.Grd_Experience.AllowUserToDeleteRows = False
        Me.Grd_Experience.AllowUserToResizeColumns = False
        Me.Grd_Experience.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Experience.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Experience.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Experience.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Experience.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Experience.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Experience.GridColor = System.Drawing.Color.White
        Me.Grd_Experience.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Experience.MultiSelect = False
        Me.Grd_Experience.Name = "Grd_Experience"
        Me.Grd_Experience.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Experience.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Experience.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Experience.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Experience.ShowCellErrors = False
        Me.Grd_Experience.ShowEditingIcon = False
        Me.Grd_Experience.ShowRowErrors = False
        Me.Grd_Experience.Size = New System.Drawing.Size(433, 221)
        Me.Grd_Experience.TabIndex = 3
        Me.Grd_Experience.TabStop = False
        '
        'Tb_AddDeleteEditExperience
        '
        Me.Tb_AddDeleteEditExperience.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditExperience.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddExperience, Me.Tb_DeleteExperience, Me.Tb_EditExperience})
        Me.Tb_AddDeleteEditExperience.Location = New System.Drawing.Point(3, 3)
        Me.Tb_AddDeleteEditExperience.Name = "Tb_AddDeleteEditExperience"
        Me.Tb_AddDeleteEditExperience.Size = New System.Drawing.Size(433, 25)
        Me.Tb_AddDeleteEditExperience.TabIndex = 1
        Me.Tb_AddDeleteEditExperience.Text = "ToolStrip2"
        '
        'Tb_AddExperience
        '
        Me.Tb_AddExperience.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_AddExperience.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddExperience.ForeColor = System.Drawing.Color.White
        Me.Tb_AddExperience.Image = CType(resources.GetObject("Tb_AddExperience.Image"), System.Drawing.Image)
        Me.Tb_AddExperience.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddExperience.Name = "Tb_AddExperience"
        Me.Tb_AddExperience.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddExperience.Text = "&Add"
        '
        'Tb_DeleteExperience
        '
        Me.Tb_DeleteExperience.BackColor = System.Drawing.Color.OldLace
        Me.Tb_DeleteExperience.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteExperience.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_DeleteExperience.Image = CType(resources.GetObject("Tb_DeleteExperience.Image"), System.Drawing.Image)
        Me.Tb_DeleteExperience.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteExperience.Name = "Tb_DeleteExperience"
        Me.Tb_DeleteExperience.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteExperience.Text = "&Delete"
        '
        'Tb_EditExperience
        '
        Me.Tb_EditExperience.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_EditExperience.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditExperience.ForeColor = System.Drawing.Color.White
        Me.Tb_EditExperience.Image = CType(resources.GetObject("Tb_EditExperience.Image"), System.Drawing.Image)
        Me.Tb_EditExperience.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditExperience.Name = "Tb_EditExperience"
        Me.Tb_EditExperience.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditExperience.Text = "&Edit"
        '
        'Tab_OtherHeads
        '
        Me.Tab_OtherHeads.BackColor = System.Drawing.Color.White
        Me.Tab_OtherHeads.Controls.Add(Me.Grd_OtherDetails)
        Me.Tab_OtherHeads.Controls.Add(Me.Tb_AddDeleteEditOtherDetails)
        Me.Tab_OtherHeads.Location = New System.Drawing.Point(4, 26)
        Me.Tab_OtherHeads.Name = "Tab_OtherHeads"
        Me.Tab_OtherHeads.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_OtherHeads.Size = New System.Drawing.Size(439, 252)
        Me.Tab_OtherHeads.TabIndex = 2
        Me.Tab_OtherHeads.Text = "Other Details"
        '
        'Grd_OtherDetails
        '
        Me.Grd_OtherDetails.AllowUserToAddRows = False
        Me.Grd_OtherDetails.AllowUserToDeleteRows = False
        Me.Grd_OtherDetails.AllowUserToResizeColumns = False
        Me.Grd_OtherDetails.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_OtherDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OtherDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_OtherDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_OtherDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_OtherDetails.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_OtherDetails.GridColor = System.Drawing.Color.White
        Me.Grd_OtherDetails.Location = New System.Drawing.Point(3, 3)
        Me.Grd_OtherDetails.MultiSelect = False
        Me.Grd_OtherDetails.Name = "Grd_OtherDetails"
        Me.Grd_OtherDetails.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OtherDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_OtherDetails.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_OtherDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_OtherDetails.ShowCellErrors = False
        Me.Grd_OtherDetails.ShowEditingIcon = False
        Me.Grd_OtherDetails.ShowRowErrors = False
        Me.Grd_OtherDetails.Size = New System.Drawing.Size(433, 246)
        Me.Grd_OtherDetails.TabIndex = 4
        Me.Grd_OtherDetails.TabStop = False
        '
        'Tb_AddDeleteEditOtherDetails
        '
        Me.Tb_AddDeleteEditOtherDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditOtherDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddOtherDetail, Me.Tb_DeleteOtherDetail, Me.Tb_EditOtherDetail})
        Me.Tb_AddDeleteEditOtherDetails.Location = New System.Drawing.Point(3, 3)
        Me.Tb_AddDeleteEditOtherDetails.Name = "Tb_AddDeleteEditOtherDetails"
        Me.Tb_AddDeleteEditOtherDetails.Size = New System.Drawing.Size(433, 25)
        Me.Tb_AddDeleteEditOtherDetails.TabIndex = 1
        Me.Tb_AddDeleteEditOtherDetails.Text = "ToolStrip2"
        Me.Tb_AddDeleteEditOtherDetails.Visible = False
        '
        'Tb_AddOtherDetail
        '
        Me.Tb_AddOtherDetail.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_AddOtherDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddOtherDetail.ForeColor = System.Drawing.Color.White
        Me.Tb_AddOtherDetail.Image = CType(resources.GetObject("Tb_AddOtherDetail.Image"), System.Drawing.Image)
        Me.Tb_AddOtherDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddOtherDetail.Name = "Tb_AddOtherDetail"
        Me.Tb_AddOtherDetail.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddOtherDetail.Text = "&Add"
        '
        'Tb_DeleteOtherDetail
        '
        Me.Tb_DeleteOtherDetail.BackColor = System.Drawing.Color.OldLace
        Me.Tb_DeleteOtherDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteOtherDetail.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_DeleteOtherDetail.Image = CType(resources.GetObject("Tb_DeleteOtherDetail.Image"), System.Drawing.Image)
        Me.Tb_DeleteOtherDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteOtherDetail.Name = "Tb_DeleteOtherDetail"
        Me.Tb_DeleteOtherDetail.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteOtherDetail.Text = "&Delete"
        '
        'Tb_EditOtherDetail
        '
        Me.Tb_EditOtherDetail.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_EditOtherDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditOtherDetail.ForeColor = System.Drawing.Color.White
        Me.Tb_EditOtherDetail.Image = CType(resources.GetObject("Tb_EditOtherDetail.Image"), System.Drawing.Image)
        Me.Tb_EditOtherDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditOtherDetail.Name = "Tb_EditOtherDetail"
        Me.Tb_EditOtherDetail.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditOtherDetail.Text = "&Edit"
        '
        'Tab_Resignation
        '
        Me.Tab_Resignation.BackColor = System.Drawing.Color.White
        Me.Tab_Resignation.Controls.Add(Me.Grd_Resignation)
        Me.Tab_Resignation.Controls.Add(Me.Tb_AddDeleteEditResignation)
        Me.Tab_Resignation.Location = New System.Drawing.Point(4, 26)
        Me.Tab_Resignation.Name = "Tab_Resignation"
        Me.Tab_Resignation.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Resignation.Size = New System.Drawing.Size(439, 252)
        Me.Tab_Resignation.TabIndex = 3
        Me.Tab_Resignation.Text = "Resignation"
        '
        'Grd_Resignation
        '
        Me.Grd_Resignation.AllowUserToAddRows = False
        Me.Grd_Resignation.AllowUserToDeleteRows = False
        Me.Grd_Resignation.AllowUserToResizeColumns = False
        Me.Grd_Resignation.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Resignation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Resignation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.Grd_Resignation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Resignation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Resignation.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Resignation.GridColor = System.Drawing.Color.White
        Me.Grd_Resignation.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Resignation.MultiSelect = False
        Me.Grd_Resignation.Name = "Grd_Resignation"
        Me.Grd_Resignation.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Resignation.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Resignation.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.Grd_Resignation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Resignation.ShowCellErrors = False
        Me.Grd_Resignation.ShowEditingIcon = False
        Me.Grd_Resignation.ShowRowErrors = False
        Me.Grd_Resignation.Size = New System.Drawing.Size(433, 221)
        Me.Grd_Resignation.TabIndex = 4
        Me.Grd_Resignation.TabStop = False
        '
        'Tb_AddDeleteEditResignation
        '
        Me.Tb_AddDeleteEditResignation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditResignation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddResignation, Me.Tb_DeleteResignation, Me.Tb_EditResignation})
        Me.Tb_AddDeleteEditResignation.Location = New System.Drawing.Point(3, 3)
        Me.Tb_AddDeleteEditResignation.Name = "Tb_AddDeleteEditResignation"
        Me.Tb_AddDeleteEditResignation.Size = New System.Drawing.Size(433, 25)
        Me.Tb_AddDeleteEditResignation.TabIndex = 1
        Me.Tb_AddDeleteEditResignation.Text = "ToolStrip2"
        '
        'Tb_AddResignation
        '
        Me.Tb_AddResignation.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_AddResignation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddResignation.ForeColor = System.Drawing.Color.White
        Me.Tb_AddResignation.Image = CType(resources.GetObject("Tb_AddResignation.Image"), System.Drawing.Image)
        Me.Tb_AddResignation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddResignation.Name = "Tb_AddResignation"
        Me.Tb_AddResignation.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddResignation.Text = "&Add"
        '
        'Tb_DeleteResignation
        '
        Me.Tb_DeleteResignation.BackColor = System.Drawing.Color.OldLace
        Me.Tb_DeleteResignation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteResignation.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_DeleteResignation.Image = CType(resources.GetObject("Tb_DeleteResignation.Image"), System.Drawing.Image)
        Me.Tb_DeleteResignation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteResignation.Name = "Tb_DeleteResignation"
        Me.Tb_DeleteResignation.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteResignation.Text = "&Delete"
        '
        'Tb_EditResignation
        '
        Me.Tb_EditResignation.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_EditResignation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditResignation.ForeColor = System.Drawing.Color.White
        Me.Tb_EditResignation.Image = CType(resources.GetObject("Tb_EditResignation.Image"), System.Drawing.Image)
        Me.Tb_EditResignation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditResignation.Name = "Tb_EditResignation"
        Me.Tb_EditResignation.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditResignation.Text = "&Edit"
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
        '
        'Grd_Attachment
        '
        Me.Grd_Attachment.AllowUserToAddRows = False
        Me.Grd_Attachment.AllowUserToDeleteRows = False
        Me.Grd_Attachment.AllowUserToResizeColumns = False
        Me.Grd_Attachment.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Attachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Attachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.Grd_Attachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Attachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Attachment.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Attachment.GridColor = System.Drawing.Color.White
        Me.Grd_Attachment.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Attachment.MultiSelect = False
        Me.Grd_Attachment.Name = "Grd_Attachment"
        Me.Grd_Attachment.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Attachment.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Attachment.RowsDefaultCellStyle = DataGridViewCellStyle15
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
        Me.ULabelX1.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.None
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
        Me.Flp_Master.Controls.Add(Me.Tlp_OldId)
        Me.Flp_Master.Controls.Add(Me.Tlp_Salutation)
        Me.Flp_Master.Controls.Add(Me.Tlp_FirstName)
        Me.Flp_Master.Controls.Add(Me.Tlp_SecondName)
        Me.Flp_Master.Controls.Add(Me.Tlp_DOB)
        Me.Flp_Master.Controls.Add(Me.Tlp_Gender)
        Me.Flp_Master.Controls.Add(Me.Tlp_PersonalEmailAddress)
        Me.Flp_Master.Controls.Add(Me.Tlp_PersonalMobilePhone)
        Me.Flp_Master.Controls.Add(Me.Tlp_EmergencyContact)
        Me.Flp_Master.Controls.Add(Me.Tlp_EmergencyContactRelation)
        Me.Flp_Master.Controls.Add(Me.Tlp_PermanentAddress_Type)
        Me.Flp_Master.Controls.Add(Me.Tlp_PermanentAddress)
        Me.Flp_Master.Controls.Add(Me.Tlp_CurrentAddress_Type)
        Me.Flp_Master.Controls.Add(Me.Tlp_CurrentAddress)
        Me.Flp_Master.Controls.Add(Me.Tlp_BloodGroup)
        Me.Flp_Master.Controls.Add(Me.Tlp_NTN_No)
        Me.Flp_Master.Controls.Add(Me.Tlp_CNIC)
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
        'Tlp_OldId
        '
        Me.Tlp_OldId.AutoSize = True
        Me.Tlp_OldId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OldId.ColumnCount = 2
        Me.Tlp_OldId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_OldId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OldId.Controls.Add(Me.Lbl_OldId, 0, 0)
        Me.Tlp_OldId.Controls.Add(Me.Txt_OldId, 1, 0)
        Me.Tlp_OldId.Location = New System.Drawing.Point(0, 26)
        Me.Tlp_OldId.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OldId.Name = "Tlp_OldId"
        Me.Tlp_OldId.RowCount = 1
        Me.Tlp_OldId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OldId.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_OldId.TabIndex = 0
        '
        'Lbl_OldId
        '
        Me.Lbl_OldId.AutoSize = True
        Me.Lbl_OldId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OldId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OldId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OldId.Name = "Lbl_OldId"
        Me.Lbl_OldId.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_OldId.TabIndex = 171
        Me.Lbl_OldId.Text = "Old Emp #"
        '
        'Txt_OldId
        '
        Me.Txt_OldId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OldId.Location = New System.Drawing.Point(173, 3)
        Me.Txt_OldId.MaxLength = 249
        Me.Txt_OldId.Name = "Txt_OldId"
        Me.Txt_OldId.Size = New System.Drawing.Size(279, 22)
        Me.Txt_OldId.TabIndex = 33
        '
        'Tlp_Salutation
        '
        Me.Tlp_Salutation.AutoSize = True
        Me.Tlp_Salutation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Salutation.ColumnCount = 2
        Me.Tlp_Salutation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Salutation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Salutation.Controls.Add(Me.Lbl_Salutation, 0, 0)
        Me.Tlp_Salutation.Controls.Add(Me.Cmb_Salutation, 1, 0)
        Me.Tlp_Salutation.Location = New System.Drawing.Point(0, 52)
        Me.Tlp_Salutation.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Salutation.Name = "Tlp_Salutation"
        Me.Tlp_Salutation.RowCount = 1
        Me.Tlp_Salutation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Salutation.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Salutation.TabIndex = 0
        '
        'Lbl_Salutation
        '
        Me.Lbl_Salutation.AutoSize = True
        Me.Lbl_Salutation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Salutation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Salutation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Salutation.Name = "Lbl_Salutation"
        Me.Lbl_Salutation.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_Salutation.TabIndex = 171
        Me.Lbl_Salutation.Text = "Salutation"
        '
        'Cmb_Salutation
        '
        Me.Cmb_Salutation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_Salutation.FormattingEnabled = True
        Me.Cmb_Salutation.Items.AddRange(New Object() {"Mr.", "Miss.", "Mrs.", "Ms.", "Brig.", "Dr.", "Madam."})
        Me.Cmb_Salutation.Location = New System.Drawing.Point(173, 3)
        Me.Cmb_Salutation.Name = "Cmb_Salutation"
        Me.Cmb_Salutation.Size = New System.Drawing.Size(136, 21)
        Me.Cmb_Salutation.TabIndex = 34
        '
        'Tlp_FirstName
        '
        Me.Tlp_FirstName.AutoSize = True
        Me.Tlp_FirstName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FirstName.ColumnCount = 2
        Me.Tlp_FirstName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_FirstName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FirstName.Controls.Add(Me.Lbl_FirstName, 0, 0)
        Me.Tlp_FirstName.Controls.Add(Me.Txt_FirstName, 1, 0)
        Me.Tlp_FirstName.Location = New System.Drawing.Point(0, 78)
        Me.Tlp_FirstName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FirstName.Name = "Tlp_FirstName"
        Me.Tlp_FirstName.RowCount = 1
        Me.Tlp_FirstName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_FirstName.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_FirstName.TabIndex = 1
        '
        'Txt_FirstName
        '
        Me.Txt_FirstName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FirstName.Location = New System.Drawing.Point(173, 3)
        Me.Txt_FirstName.MaxLength = 249
        Me.Txt_FirstName.Name = "Txt_FirstName"
        Me.Txt_FirstName.Size = New System.Drawing.Size(279, 22)
        Me.Txt_FirstName.TabIndex = 33
        '
        'Tlp_SecondName
        '
        Me.Tlp_SecondName.AutoSize = True
        Me.Tlp_SecondName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SecondName.ColumnCount = 2
        Me.Tlp_SecondName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_SecondName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_SecondName.Controls.Add(Me.Lbl_SecondName, 0, 0)
        Me.Tlp_SecondName.Controls.Add(Me.Txt_SecondName, 1, 0)
        Me.Tlp_SecondName.Location = New System.Drawing.Point(0, 104)
        Me.Tlp_SecondName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SecondName.Name = "Tlp_SecondName"
        Me.Tlp_SecondName.RowCount = 1
        Me.Tlp_SecondName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SecondName.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_SecondName.TabIndex = 2
        '
        'Lbl_SecondName
        '
        Me.Lbl_SecondName.AutoSize = True
        Me.Lbl_SecondName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SecondName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SecondName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SecondName.Name = "Lbl_SecondName"
        Me.Lbl_SecondName.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_SecondName.TabIndex = 171
        Me.Lbl_SecondName.Text = "Second Name"
        '
        'Txt_SecondName
        '
        Me.Txt_SecondName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SecondName.Location = New System.Drawing.Point(173, 3)
        Me.Txt_SecondName.MaxLength = 249
        Me.Txt_SecondName.Name = "Txt_SecondName"
        Me.Txt_SecondName.Size = New System.Drawing.Size(279, 22)
        Me.Txt_SecondName.TabIndex = 33
        '
        'Tlp_DOB
        '
        Me.Tlp_DOB.AutoSize = True
        Me.Tlp_DOB.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DOB.ColumnCount = 2
        Me.Tlp_DOB.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_DOB.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DOB.Controls.Add(Me.Lbl_DOB, 0, 0)
        Me.Tlp_DOB.Controls.Add(Me.Dt_DOB, 1, 0)
        Me.Tlp_DOB.Location = New System.Drawing.Point(0, 130)
        Me.Tlp_DOB.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DOB.Name = "Tlp_DOB"
        Me.Tlp_DOB.RowCount = 1
        Me.Tlp_DOB.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DOB.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_DOB.TabIndex = 3
        '
        'Lbl_DOB
        '
        Me.Lbl_DOB.AutoSize = True
        Me.Lbl_DOB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DOB.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DOB.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DOB.Name = "Lbl_DOB"
        Me.Lbl_DOB.Size = New System.Drawing.Size(73, 13)
        Me.Lbl_DOB.TabIndex = 171
        Me.Lbl_DOB.Text = "Date of Birth"
        '
        'Dt_DOB
        '
        Me.Dt_DOB.CustomFormat = "MMM dd, yyyy"
        Me.Dt_DOB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_DOB.Location = New System.Drawing.Point(173, 3)
        Me.Dt_DOB.Name = "Dt_DOB"
        Me.Dt_DOB.Size = New System.Drawing.Size(136, 22)
        Me.Dt_DOB.TabIndex = 6
        '
        'Tlp_Gender
        '
        Me.Tlp_Gender.AutoSize = True
        Me.Tlp_Gender.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Gender.ColumnCount = 2
        Me.Tlp_Gender.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_Gender.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Gender.Controls.Add(Me.Lbl_Gender, 0, 0)
        Me.Tlp_Gender.Controls.Add(Me.Cmb_Gender, 1, 0)
        Me.Tlp_Gender.Location = New System.Drawing.Point(0, 156)
        Me.Tlp_Gender.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Gender.Name = "Tlp_Gender"
        Me.Tlp_Gender.RowCount = 1
        Me.Tlp_Gender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Gender.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_Gender.TabIndex = 4
        '
        'Lbl_Gender
        '
        Me.Lbl_Gender.AutoSize = True
        Me.Lbl_Gender.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Gender.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Gender.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Gender.Name = "Lbl_Gender"
        Me.Lbl_Gender.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Gender.TabIndex = 171
        Me.Lbl_Gender.Text = "Gender"
        '
        'Cmb_Gender
        '
        Me.Cmb_Gender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_Gender.FormattingEnabled = True
        Me.Cmb_Gender.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Gender.Location = New System.Drawing.Point(173, 3)
        Me.Cmb_Gender.Name = "Cmb_Gender"
        Me.Cmb_Gender.Size = New System.Drawing.Size(136, 21)
        Me.Cmb_Gender.TabIndex = 34
        '
        'Tlp_PersonalEmailAddress
        '
        Me.Tlp_PersonalEmailAddress.AutoSize = True
        Me.Tlp_PersonalEmailAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PersonalEmailAddress.ColumnCount = 2
        Me.Tlp_PersonalEmailAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_PersonalEmailAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PersonalEmailAddress.Controls.Add(Me.Lbl_PersonalEmailAddress, 0, 0)
        Me.Tlp_PersonalEmailAddress.Controls.Add(Me.Txt_PersonalEmailAddress, 1, 0)
        Me.Tlp_PersonalEmailAddress.Location = New System.Drawing.Point(0, 182)
        Me.Tlp_PersonalEmailAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PersonalEmailAddress.Name = "Tlp_PersonalEmailAddress"
        Me.Tlp_PersonalEmailAddress.RowCount = 1
        Me.Tlp_PersonalEmailAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PersonalEmailAddress.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_PersonalEmailAddress.TabIndex = 5
        '
        'Lbl_PersonalEmailAddress
        '
        Me.Lbl_PersonalEmailAddress.AutoSize = True
        Me.Lbl_PersonalEmailAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PersonalEmailAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PersonalEmailAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PersonalEmailAddress.Name = "Lbl_PersonalEmailAddress"
        Me.Lbl_PersonalEmailAddress.Size = New System.Drawing.Size(125, 13)
        Me.Lbl_PersonalEmailAddress.TabIndex = 171
        Me.Lbl_PersonalEmailAddress.Text = "Personal Email Address"
        '
        'Txt_PersonalEmailAddress
        '
        Me.Txt_PersonalEmailAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PersonalEmailAddress.Location = New System.Drawing.Point(173, 3)
        Me.Txt_PersonalEmailAddress.MaxLength = 249
        Me.Txt_PersonalEmailAddress.Name = "Txt_PersonalEmailAddress"
        Me.Txt_PersonalEmailAddress.Size = New System.Drawing.Size(279, 22)
        Me.Txt_PersonalEmailAddress.TabIndex = 33
        '
        'Tlp_PersonalMobilePhone
        '
        Me.Tlp_PersonalMobilePhone.AutoSize = True
        Me.Tlp_PersonalMobilePhone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PersonalMobilePhone.ColumnCount = 2
        Me.Tlp_PersonalMobilePhone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_PersonalMobilePhone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PersonalMobilePhone.Controls.Add(Me.Lbl_PersonalMobilePhone, 0, 0)
        Me.Tlp_PersonalMobilePhone.Controls.Add(Me.Txt_PersonalMobilePhone, 1, 0)
        Me.Tlp_PersonalMobilePhone.Location = New System.Drawing.Point(0, 208)
        Me.Tlp_PersonalMobilePhone.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PersonalMobilePhone.Name = "Tlp_PersonalMobilePhone"
        Me.Tlp_PersonalMobilePhone.RowCount = 1
        Me.Tlp_PersonalMobilePhone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PersonalMobilePhone.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_PersonalMobilePhone.TabIndex = 6
        '
        'Lbl_PersonalMobilePhone
        '
        Me.Lbl_PersonalMobilePhone.AutoSize = True
        Me.Lbl_PersonalMobilePhone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PersonalMobilePhone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PersonalMobilePhone.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PersonalMobilePhone.Name = "Lbl_PersonalMobilePhone"
        Me.Lbl_PersonalMobilePhone.Size = New System.Drawing.Size(83, 13)
        Me.Lbl_PersonalMobilePhone.TabIndex = 171
        Me.Lbl_PersonalMobilePhone.Text = "Personal Cell #"
        '
        'Txt_PersonalMobilePhone
        '
        Me.Txt_PersonalMobilePhone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PersonalMobilePhone.Location = New System.Drawing.Point(173, 3)
        Me.Txt_PersonalMobilePhone.MaxLength = 249
        Me.Txt_PersonalMobilePhone.Name = "Txt_PersonalMobilePhone"
        Me.Txt_PersonalMobilePhone.Size = New System.Drawing.Size(279, 22)
        Me.Txt_PersonalMobilePhone.TabIndex = 33
        '
        'Tlp_EmergencyContact
        '
        Me.Tlp_EmergencyContact.AutoSize = True
        Me.Tlp_EmergencyContact.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_EmergencyContact.ColumnCount = 2
        Me.Tlp_EmergencyContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_EmergencyContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_EmergencyContact.Controls.Add(Me.Lbl_EmergencyContact, 0, 0)
        Me.Tlp_EmergencyContact.Controls.Add(Me.Txt_EmergencyContact, 1, 0)
        Me.Tlp_EmergencyContact.Location = New System.Drawing.Point(0, 234)
        Me.Tlp_EmergencyContact.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_EmergencyContact.Name = "Tlp_EmergencyContact"
        Me.Tlp_EmergencyContact.RowCount = 1
        Me.Tlp_EmergencyContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_EmergencyContact.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_EmergencyContact.TabIndex = 7
        '
        'Lbl_EmergencyContact
        '
        Me.Lbl_EmergencyContact.AutoSize = True
        Me.Lbl_EmergencyContact.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmergencyContact.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmergencyContact.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmergencyContact.Name = "Lbl_EmergencyContact"
        Me.Lbl_EmergencyContact.Size = New System.Drawing.Size(103, 13)
        Me.Lbl_EmergencyContact.TabIndex = 171
        Me.Lbl_EmergencyContact.Text = "Emergency Cont. #"
        '
        'Txt_EmergencyContact
        '
        Me.Txt_EmergencyContact.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EmergencyContact.Location = New System.Drawing.Point(173, 3)
        Me.Txt_EmergencyContact.MaxLength = 249
        Me.Txt_EmergencyContact.Name = "Txt_EmergencyContact"
        Me.Txt_EmergencyContact.Size = New System.Drawing.Size(279, 22)
        Me.Txt_EmergencyContact.TabIndex = 33
        '
        'Tlp_EmergencyContactRelation
        '
        Me.Tlp_EmergencyContactRelation.AutoSize = True
        Me.Tlp_EmergencyContactRelation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_EmergencyContactRelation.ColumnCount = 2
        Me.Tlp_EmergencyContactRelation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_EmergencyContactRelation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_EmergencyContactRelation.Controls.Add(Me.Lbl_EmergencyContactRelation, 0, 0)
        Me.Tlp_EmergencyContactRelation.Controls.Add(Me.Txt_EmergencyContactRelation, 1, 0)
        Me.Tlp_EmergencyContactRelation.Location = New System.Drawing.Point(0, 260)
        Me.Tlp_EmergencyContactRelation.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_EmergencyContactRelation.Name = "Tlp_EmergencyContactRelation"
        Me.Tlp_EmergencyContactRelation.RowCount = 1
        Me.Tlp_EmergencyContactRelation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_EmergencyContactRelation.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_EmergencyContactRelation.TabIndex = 8
        '
        'Lbl_EmergencyContactRelation
        '
        Me.Lbl_EmergencyContactRelation.AutoSize = True
        Me.Lbl_EmergencyContactRelation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmergencyContactRelation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmergencyContactRelation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmergencyContactRelation.Name = "Lbl_EmergencyContactRelation"
        Me.Lbl_EmergencyContactRelation.Size = New System.Drawing.Size(139, 13)
        Me.Lbl_EmergencyContactRelation.TabIndex = 171
        Me.Lbl_EmergencyContactRelation.Text = "Emergency Cont. Relation"
        '
        'Txt_EmergencyContactRelation
        '
        Me.Txt_EmergencyContactRelation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EmergencyContactRelation.Location = New System.Drawing.Point(173, 3)
        Me.Txt_EmergencyContactRelation.MaxLength = 249
        Me.Txt_EmergencyContactRelation.Name = "Txt_EmergencyContactRelation"
        Me.Txt_EmergencyContactRelation.Size = New System.Drawing.Size(279, 22)
        Me.Txt_EmergencyContactRelation.TabIndex = 33
        '
        'Tlp_PermanentAddress_Type
        '
        Me.Tlp_PermanentAddress_Type.AutoSize = True
        Me.Tlp_PermanentAddress_Type.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PermanentAddress_Type.ColumnCount = 2
        Me.Tlp_PermanentAddress_Type.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_PermanentAddress_Type.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PermanentAddress_Type.Controls.Add(Me.Lbl_PermanentAddress_Type, 0, 0)
        Me.Tlp_PermanentAddress_Type.Controls.Add(Me.Cmb_PermanentAddress_Type, 1, 0)
        Me.Tlp_PermanentAddress_Type.Location = New System.Drawing.Point(0, 286)
        Me.Tlp_PermanentAddress_Type.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PermanentAddress_Type.Name = "Tlp_PermanentAddress_Type"
        Me.Tlp_PermanentAddress_Type.RowCount = 1
        Me.Tlp_PermanentAddress_Type.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PermanentAddress_Type.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_PermanentAddress_Type.TabIndex = 9
        '
        'Lbl_PermanentAddress_Type
        '
        Me.Lbl_PermanentAddress_Type.AutoSize = True
        Me.Lbl_PermanentAddress_Type.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PermanentAddress_Type.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PermanentAddress_Type.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PermanentAddress_Type.Name = "Lbl_PermanentAddress_Type"
        Me.Lbl_PermanentAddress_Type.Size = New System.Drawing.Size(147, 13)
        Me.Lbl_PermanentAddress_Type.TabIndex = 171
        Me.Lbl_PermanentAddress_Type.Text = "Permanent Address Owned"
        '
        'Cmb_PermanentAddress_Type
        '
        Me.Cmb_PermanentAddress_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PermanentAddress_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_PermanentAddress_Type.FormattingEnabled = True
        Me.Cmb_PermanentAddress_Type.Items.AddRange(New Object() {"Owned", "Rented"})
        Me.Cmb_PermanentAddress_Type.Location = New System.Drawing.Point(173, 3)
        Me.Cmb_PermanentAddress_Type.Name = "Cmb_PermanentAddress_Type"
        Me.Cmb_PermanentAddress_Type.Size = New System.Drawing.Size(136, 21)
        Me.Cmb_PermanentAddress_Type.TabIndex = 34
        '
        'Tlp_PermanentAddress
        '
        Me.Tlp_PermanentAddress.AutoSize = True
        Me.Tlp_PermanentAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PermanentAddress.ColumnCount = 2
        Me.Tlp_PermanentAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_PermanentAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PermanentAddress.Controls.Add(Me.Lbl_PermanentAddress, 0, 0)
        Me.Tlp_PermanentAddress.Controls.Add(Me.Txt_PermanentAddress, 1, 0)
        Me.Tlp_PermanentAddress.Location = New System.Drawing.Point(0, 312)
        Me.Tlp_PermanentAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PermanentAddress.Name = "Tlp_PermanentAddress"
        Me.Tlp_PermanentAddress.RowCount = 1
        Me.Tlp_PermanentAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PermanentAddress.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_PermanentAddress.TabIndex = 10
        '
        'Lbl_PermanentAddress
        '
        Me.Lbl_PermanentAddress.AutoSize = True
        Me.Lbl_PermanentAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PermanentAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PermanentAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PermanentAddress.Name = "Lbl_PermanentAddress"
        Me.Lbl_PermanentAddress.Size = New System.Drawing.Size(106, 13)
        Me.Lbl_PermanentAddress.TabIndex = 171
        Me.Lbl_PermanentAddress.Text = "Permanent Address"
        '
        'Txt_PermanentAddress
        '
        Me.Txt_PermanentAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PermanentAddress.Location = New System.Drawing.Point(173, 3)
        Me.Txt_PermanentAddress.MaxLength = 249
        Me.Txt_PermanentAddress.Name = "Txt_PermanentAddress"
        Me.Txt_PermanentAddress.Size = New System.Drawing.Size(279, 22)
        Me.Txt_PermanentAddress.TabIndex = 33
        '
        'Tlp_CurrentAddress_Type
        '
        Me.Tlp_CurrentAddress_Type.AutoSize = True
        Me.Tlp_CurrentAddress_Type.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CurrentAddress_Type.ColumnCount = 2
        Me.Tlp_CurrentAddress_Type.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CurrentAddress_Type.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CurrentAddress_Type.Controls.Add(Me.Lbl_CurrentAddress_Type, 0, 0)
        Me.Tlp_CurrentAddress_Type.Controls.Add(Me.Cmb_CurrentAddress_Type, 1, 0)
        Me.Tlp_CurrentAddress_Type.Location = New System.Drawing.Point(0, 338)
        Me.Tlp_CurrentAddress_Type.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CurrentAddress_Type.Name = "Tlp_CurrentAddress_Type"
        Me.Tlp_CurrentAddress_Type.RowCount = 1
        Me.Tlp_CurrentAddress_Type.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CurrentAddress_Type.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_CurrentAddress_Type.TabIndex = 11
        '
        'Lbl_CurrentAddress_Type
        '
        Me.Lbl_CurrentAddress_Type.AutoSize = True
        Me.Lbl_CurrentAddress_Type.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CurrentAddress_Type.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CurrentAddress_Type.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CurrentAddress_Type.Name = "Lbl_CurrentAddress_Type"
        Me.Lbl_CurrentAddress_Type.Size = New System.Drawing.Size(131, 13)
        Me.Lbl_CurrentAddress_Type.TabIndex = 171
        Me.Lbl_CurrentAddress_Type.Text = "Current Address Owned"
        '
        'Cmb_CurrentAddress_Type
        '
        Me.Cmb_CurrentAddress_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CurrentAddress_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_CurrentAddress_Type.FormattingEnabled = True
        Me.Cmb_CurrentAddress_Type.Items.AddRange(New Object() {"Owned", "Rented"})
        Me.Cmb_CurrentAddress_Type.Location = New System.Drawing.Point(173, 3)
        Me.Cmb_CurrentAddress_Type.Name = "Cmb_CurrentAddress_Type"
        Me.Cmb_CurrentAddress_Type.Size = New System.Drawing.Size(136, 21)
        Me.Cmb_CurrentAddress_Type.TabIndex = 34
        '
        'Tlp_CurrentAddress
        '
        Me.Tlp_CurrentAddress.AutoSize = True
        Me.Tlp_CurrentAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CurrentAddress.ColumnCount = 2
        Me.Tlp_CurrentAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CurrentAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CurrentAddress.Controls.Add(Me.Lbl_CurrentAddress, 0, 0)
        Me.Tlp_CurrentAddress.Controls.Add(Me.Txt_CurrentAddress, 1, 0)
        Me.Tlp_CurrentAddress.Location = New System.Drawing.Point(0, 364)
        Me.Tlp_CurrentAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CurrentAddress.Name = "Tlp_CurrentAddress"
        Me.Tlp_CurrentAddress.RowCount = 1
        Me.Tlp_CurrentAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CurrentAddress.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_CurrentAddress.TabIndex = 12
        '
        'Lbl_CurrentAddress
        '
        Me.Lbl_CurrentAddress.AutoSize = True
        Me.Lbl_CurrentAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CurrentAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CurrentAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CurrentAddress.Name = "Lbl_CurrentAddress"
        Me.Lbl_CurrentAddress.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_CurrentAddress.TabIndex = 171
        Me.Lbl_CurrentAddress.Text = "Current Address"
        '
        'Txt_CurrentAddress
        '
        Me.Txt_CurrentAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CurrentAddress.Location = New System.Drawing.Point(173, 3)
        Me.Txt_CurrentAddress.MaxLength = 249
        Me.Txt_CurrentAddress.Name = "Txt_CurrentAddress"
        Me.Txt_CurrentAddress.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CurrentAddress.TabIndex = 33
        '
        'Tlp_BloodGroup
        '
        Me.Tlp_BloodGroup.AutoSize = True
        Me.Tlp_BloodGroup.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BloodGroup.ColumnCount = 2
        Me.Tlp_BloodGroup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_BloodGroup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_BloodGroup.Controls.Add(Me.Lbl_BloodGroup, 0, 0)
        Me.Tlp_BloodGroup.Controls.Add(Me.Cmb_BloodGroup, 1, 0)
        Me.Tlp_BloodGroup.Location = New System.Drawing.Point(0, 390)
        Me.Tlp_BloodGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BloodGroup.Name = "Tlp_BloodGroup"
        Me.Tlp_BloodGroup.RowCount = 1
        Me.Tlp_BloodGroup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_BloodGroup.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_BloodGroup.TabIndex = 13
        '
        'Lbl_BloodGroup
        '
        Me.Lbl_BloodGroup.AutoSize = True
        Me.Lbl_BloodGroup.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BloodGroup.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BloodGroup.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_BloodGroup.Name = "Lbl_BloodGroup"
        Me.Lbl_BloodGroup.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_BloodGroup.TabIndex = 171
        Me.Lbl_BloodGroup.Text = "Blood Group"
        '
        'Cmb_BloodGroup
        '
        Me.Cmb_BloodGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BloodGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_BloodGroup.FormattingEnabled = True
        Me.Cmb_BloodGroup.Items.AddRange(New Object() {"A+", "A-", "B+", "B-", "O+", "O-", "AB+", "AB-"})
        Me.Cmb_BloodGroup.Location = New System.Drawing.Point(173, 3)
        Me.Cmb_BloodGroup.Name = "Cmb_BloodGroup"
        Me.Cmb_BloodGroup.Size = New System.Drawing.Size(136, 21)
        Me.Cmb_BloodGroup.TabIndex = 34
        '
        'Tlp_NTN_No
        '
        Me.Tlp_NTN_No.AutoSize = True
        Me.Tlp_NTN_No.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_NTN_No.ColumnCount = 2
        Me.Tlp_NTN_No.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_NTN_No.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_NTN_No.Controls.Add(Me.Lbl_NTN_No, 0, 0)
        Me.Tlp_NTN_No.Controls.Add(Me.Txt_NTN_No, 1, 0)
        Me.Tlp_NTN_No.Location = New System.Drawing.Point(0, 416)
        Me.Tlp_NTN_No.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_NTN_No.Name = "Tlp_NTN_No"
        Me.Tlp_NTN_No.RowCount = 1
        Me.Tlp_NTN_No.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_NTN_No.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_NTN_No.TabIndex = 14
        '
        'Lbl_NTN_No
        '
        Me.Lbl_NTN_No.AutoSize = True
        Me.Lbl_NTN_No.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NTN_No.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NTN_No.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NTN_No.Name = "Lbl_NTN_No"
        Me.Lbl_NTN_No.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_NTN_No.TabIndex = 171
        Me.Lbl_NTN_No.Text = "NTN #"
        '
        'Txt_NTN_No
        '
        Me.Txt_NTN_No.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NTN_No.Location = New System.Drawing.Point(173, 3)
        Me.Txt_NTN_No.MaxLength = 249
        Me.Txt_NTN_No.Name = "Txt_NTN_No"
        Me.Txt_NTN_No.Size = New System.Drawing.Size(279, 22)
        Me.Txt_NTN_No.TabIndex = 33
        '
        'Tlp_CNIC
        '
        Me.Tlp_CNIC.AutoSize = True
        Me.Tlp_CNIC.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CNIC.ColumnCount = 2
        Me.Tlp_CNIC.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_CNIC.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CNIC.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp_CNIC.Controls.Add(Me.Txt_CNIC_No, 1, 0)
        Me.Tlp_CNIC.Location = New System.Drawing.Point(0, 442)
        Me.Tlp_CNIC.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CNIC.Name = "Tlp_CNIC"
        Me.Tlp_CNIC.RowCount = 1
        Me.Tlp_CNIC.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CNIC.Size = New System.Drawing.Size(455, 26)
        Me.Tlp_CNIC.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "CNIC #"
        '
        'Txt_CNIC_No
        '
        Me.Txt_CNIC_No.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CNIC_No.Location = New System.Drawing.Point(173, 3)
        Me.Txt_CNIC_No.MaxLength = 249
        Me.Txt_CNIC_No.Name = "Txt_CNIC_No"
        Me.Txt_CNIC_No.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CNIC_No.TabIndex = 33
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(786, 563)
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
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle20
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
        Me.SlcMultiCombo3.MyId = ""
        Me.SlcMultiCombo3.MyText = ""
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
        Me.ComboBox3.Size = New System.Drawing.Size(136, 21)
        Me.ComboBox3.TabIndex = 34
        '
        'Frm_Employees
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
        Me.Name = "Frm_Employees"
        Me.Text = "t"
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.Tab_Detail.ResumeLayout(False)
        Me.Tab_Qualification.ResumeLayout(False)
        Me.Tab_Qualification.PerformLayout()
        CType(Me.Grd_Qualification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteEditQualification.ResumeLayout(False)
        Me.Tb_AddDeleteEditQualification.PerformLayout()
        Me.Tab_Experience.ResumeLayout(False)
        Me.Tab_Experience.PerformLayout()
        CType(Me.Grd_Experience, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteEditExperience.ResumeLayout(False)
        Me.Tb_AddDeleteEditExperience.PerformLayout()
        Me.Tab_OtherHeads.ResumeLayout(False)
        Me.Tab_OtherHeads.PerformLayout()
        CType(Me.Grd_OtherDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteEditOtherDetails.ResumeLayout(False)
        Me.Tb_AddDeleteEditOtherDetails.PerformLayout()
        Me.Tab_Resignation.ResumeLayout(False)
        Me.Tab_Resignation.PerformLayout()
        CType(Me.Grd_Resignation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteEditResignation.ResumeLayout(False)
        Me.Tb_AddDeleteEditResignation.PerformLayout()
        Me.Tab_Attachments.ResumeLayout(False)
        Me.Tab_Attachments.PerformLayout()
        CType(Me.Grd_Attachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteDownloadAttachment.ResumeLayout(False)
        Me.Tb_AddDeleteDownloadAttachment.PerformLayout()
        Me.Flp_Master.ResumeLayout(False)
        Me.Flp_Master.PerformLayout()
        Me.Tlp_DisplayId.ResumeLayout(False)
        Me.Tlp_DisplayId.PerformLayout()
        Me.Tlp_OldId.ResumeLayout(False)
        Me.Tlp_OldId.PerformLayout()
        Me.Tlp_Salutation.ResumeLayout(False)
        Me.Tlp_Salutation.PerformLayout()
        Me.Tlp_FirstName.ResumeLayout(False)
        Me.Tlp_FirstName.PerformLayout()
        Me.Tlp_SecondName.ResumeLayout(False)
        Me.Tlp_SecondName.PerformLayout()
        Me.Tlp_DOB.ResumeLayout(False)
        Me.Tlp_DOB.PerformLayout()
        Me.Tlp_Gender.ResumeLayout(False)
        Me.Tlp_Gender.PerformLayout()
        Me.Tlp_PersonalEmailAddress.ResumeLayout(False)
        Me.Tlp_PersonalEmailAddress.PerformLayout()
        Me.Tlp_PersonalMobilePhone.ResumeLayout(False)
        Me.Tlp_PersonalMobilePhone.PerformLayout()
        Me.Tlp_EmergencyContact.ResumeLayout(False)
        Me.Tlp_EmergencyContact.PerformLayout()
        Me.Tlp_EmergencyContactRelation.ResumeLayout(False)
        Me.Tlp_EmergencyContactRelation.PerformLayout()
        Me.Tlp_PermanentAddress_Type.ResumeLayout(False)
        Me.Tlp_PermanentAddress_Type.PerformLayout()
        Me.Tlp_PermanentAddress.ResumeLayout(False)
        Me.Tlp_PermanentAddress.PerformLayout()
        Me.Tlp_CurrentAddress_Type.ResumeLayout(False)
        Me.Tlp_CurrentAddress_Type.PerformLayout()
        Me.Tlp_CurrentAddress.ResumeLayout(False)
        Me.Tlp_CurrentAddress.PerformLayout()
        Me.Tlp_BloodGroup.ResumeLayout(False)
        Me.Tlp_BloodGroup.PerformLayout()
        Me.Tlp_NTN_No.ResumeLayout(False)
        Me.Tlp_NTN_No.PerformLayout()
        Me.Tlp_CNIC.ResumeLayout(False)
        Me.Tlp_CNIC.PerformLayout()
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
