Partial Class Frm_UserRights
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_UserRights))
        Me.Txt_UserName = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Chk_Rep = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_Rep = New slcMultiCombo.slcMultiCombo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Chk_Location = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_Location = New slcMultiCombo.slcMultiCombo()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Chk_Letterhead = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_Letterhead = New slcMultiCombo.slcMultiCombo()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Chk_BackDateEntryAllowed = New System.Windows.Forms.CheckBox()
        Me.Txt_BackDateEntryAllowedDays = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Chk_Company = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_Company = New slcMultiCombo.slcMultiCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Chk_FiscalYear = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_FiscalYear = New slcMultiCombo.slcMultiCombo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_Password = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_UserId = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Grd_RightsDetail = New System.Windows.Forms.DataGridView()
        Me.Grd_Rights = New System.Windows.Forms.DataGridView()
        Me.Tb_AddDeleteEditD = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditD = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddChildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tb_AddLike = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_close = New System.Windows.Forms.ToolStripButton()
        Me.Chk_Middleman = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_Middleman = New slcMultiCombo.slcMultiCombo()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Chk_PaymentTerms = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_PaymentTerms = New slcMultiCombo.slcMultiCombo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Chk_Currency = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_Currency = New slcMultiCombo.slcMultiCombo()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Credentials = New System.Windows.Forms.TabPage()
        Me.Panel_WorkingHours = New System.Windows.Forms.Panel()
        Me.Lbl_WorkingDays = New System.Windows.Forms.Label()
        Me.Panel_DeliveryDays = New System.Windows.Forms.Panel()
        Me.chk_DDsunday = New System.Windows.Forms.CheckBox()
        Me.chk_DDMonday = New System.Windows.Forms.CheckBox()
        Me.chk_DDsat = New System.Windows.Forms.CheckBox()
        Me.chk_DDTuesday = New System.Windows.Forms.CheckBox()
        Me.chk_DDfri = New System.Windows.Forms.CheckBox()
        Me.chk_DDwednesday = New System.Windows.Forms.CheckBox()
        Me.chk_DDthursday = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.Dt_WorkingHoursEnd = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_WorkingHours = New System.Windows.Forms.Label()
        Me.Chk_WorkingHours = New System.Windows.Forms.CheckBox()
        Me.Dt_WorkingHoursStart = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_AuditUser = New System.Windows.Forms.Label()
        Me.Chk_AuditUser = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Coa = New slcMultiCombo.slcMultiCombo()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Chk_ShowHidePassword = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txt_Message = New System.Windows.Forms.TextBox()
        Me.Cmb_UserType = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Dt_ValildUpto = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_ValildUpto = New System.Windows.Forms.Label()
        Me.Tab_Misc = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Chk_Tag = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_Tag = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Tag = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Chk_TimeServer = New System.Windows.Forms.CheckBox()
        Me.Txt_TimeServer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_StartupVouchertype = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_MultiLoginAllowed = New System.Windows.Forms.Label()
        Me.Chk_MultiLoginAllowed = New System.Windows.Forms.CheckBox()
        Me.Tab_Accounts = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Chk_DeductionBook = New System.Windows.Forms.CheckBox()
        Me.Chk_CashBook = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_DeductionBook = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_CashBook = New slcMultiCombo.slcMultiCombo()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BankBook = New slcMultiCombo.slcMultiCombo()
        Me.Chk_BankBook = New System.Windows.Forms.CheckBox()
        Me.Tab_Inventory = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_DeliveryRoutes = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_DeliveryRoutes = New System.Windows.Forms.Label()
        Me.Chk_DeliveryRoutes = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tab_Backup = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_SendtoEmailAddress = New System.Windows.Forms.TextBox()
        Me.Dt_EmailSendingTime = New System.Windows.Forms.DateTimePicker()
        Me.Txt_GmailPassword = New System.Windows.Forms.TextBox()
        Me.Chk_SendBackupEmail = New System.Windows.Forms.CheckBox()
        Me.Txt_GmailId = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Tab_Election = New System.Windows.Forms.TabPage()
        Me.Tab_NewsMIS = New System.Windows.Forms.TabPage()
        Me.Tlp_Bureau = New System.Windows.Forms.TableLayoutPanel()
        Me.Chk_Bureau = New System.Windows.Forms.CheckBox()
        Me.Lbl_Bureau = New System.Windows.Forms.Label()
        Me.Cmb_Bureau = New System.Windows.Forms.ComboBox()
        Me.Tlp_Reporter = New System.Windows.Forms.TableLayoutPanel()
        Me.Chk_Reporter = New System.Windows.Forms.CheckBox()
        Me.Lbl_Reporter = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Reporter = New slcMultiCombo.slcMultiCombo()
        Me.Tab_FbrPos = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_FBRPOS_CODE = New System.Windows.Forms.TextBox()
        Me.Txt_FBRPOS_ID = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Tab_HMS = New System.Windows.Forms.TabPage()
        Me.Tlp_Consultant = New System.Windows.Forms.TableLayoutPanel()
        Me.Chk_Consultant = New System.Windows.Forms.CheckBox()
        Me.Lbl_Consultant = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Consultant = New slcMultiCombo.slcMultiCombo()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Cmd_Refresh = New System.Windows.Forms.Button()
        Me.Tvw_COA = New System.Windows.Forms.TreeView()
        Me.Panel1.SuspendLayout()
        CType(Me.Grd_RightsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Rights, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteEditD.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Credentials.SuspendLayout()
        Me.Panel_WorkingHours.SuspendLayout()
        Me.Panel_DeliveryDays.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Tab_Misc.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tab_Accounts.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Tab_Inventory.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Tab_Backup.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Tab_NewsMIS.SuspendLayout()
        Me.Tlp_Bureau.SuspendLayout()
        Me.Tlp_Reporter.SuspendLayout()
        Me.Tab_FbrPos.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Tab_HMS.SuspendLayout()
        Me.Tlp_Consultant.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_UserName
        '
        Me.Txt_UserName.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_UserName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_UserName.Location = New System.Drawing.Point(135, 11)
        Me.Txt_UserName.Name = "Txt_UserName"
        Me.Txt_UserName.Size = New System.Drawing.Size(214, 33)
        Me.Txt_UserName.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(6, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 25)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "Password"
        '
        'Chk_Rep
        '
        Me.Chk_Rep.AutoSize = True
        Me.Chk_Rep.Checked = True
        Me.Chk_Rep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Rep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Rep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Rep.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Rep.Location = New System.Drawing.Point(83, 29)
        Me.Chk_Rep.Name = "Chk_Rep"
        Me.Chk_Rep.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Rep.TabIndex = 2
        Me.Chk_Rep.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_Rep
        '
        Me.SlcMultiCombo_Rep.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Rep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Rep.Location = New System.Drawing.Point(103, 29)
        Me.SlcMultiCombo_Rep.MyId = ""
        Me.SlcMultiCombo_Rep.MyText = ""
        Me.SlcMultiCombo_Rep.Name = "SlcMultiCombo_Rep"
        Me.SlcMultiCombo_Rep.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Rep.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 15)
        Me.Label7.TabIndex = 5016
        Me.Label7.Text = "Rep. by"
        '
        'Chk_Location
        '
        Me.Chk_Location.AutoSize = True
        Me.Chk_Location.Checked = True
        Me.Chk_Location.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Location.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Location.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Location.Location = New System.Drawing.Point(83, 3)
        Me.Chk_Location.Name = "Chk_Location"
        Me.Chk_Location.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Location.TabIndex = 0
        Me.Chk_Location.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_Location
        '
        Me.SlcMultiCombo_Location.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Location.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_Location.MyId = ""
        Me.SlcMultiCombo_Location.MyText = ""
        Me.SlcMultiCombo_Location.Name = "SlcMultiCombo_Location"
        Me.SlcMultiCombo_Location.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Location.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 15)
        Me.Label6.TabIndex = 5013
        Me.Label6.Text = "Location"
        '
        'Chk_Letterhead
        '
        Me.Chk_Letterhead.AutoSize = True
        Me.Chk_Letterhead.Checked = True
        Me.Chk_Letterhead.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Letterhead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Letterhead.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Letterhead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Letterhead.Location = New System.Drawing.Point(551, 55)
        Me.Chk_Letterhead.Name = "Chk_Letterhead"
        Me.Chk_Letterhead.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Letterhead.TabIndex = 10
        Me.Chk_Letterhead.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_Letterhead
        '
        Me.SlcMultiCombo_Letterhead.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Letterhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Letterhead.Location = New System.Drawing.Point(571, 55)
        Me.SlcMultiCombo_Letterhead.MyId = ""
        Me.SlcMultiCombo_Letterhead.MyText = ""
        Me.SlcMultiCombo_Letterhead.Name = "SlcMultiCombo_Letterhead"
        Me.SlcMultiCombo_Letterhead.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Letterhead.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(471, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 15)
        Me.Label5.TabIndex = 5010
        Me.Label5.Text = "Letterhead"
        '
        'Chk_BackDateEntryAllowed
        '
        Me.Chk_BackDateEntryAllowed.AutoSize = True
        Me.Chk_BackDateEntryAllowed.Checked = True
        Me.Chk_BackDateEntryAllowed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_BackDateEntryAllowed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_BackDateEntryAllowed.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BackDateEntryAllowed.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_BackDateEntryAllowed.Location = New System.Drawing.Point(152, 3)
        Me.Chk_BackDateEntryAllowed.Name = "Chk_BackDateEntryAllowed"
        Me.Chk_BackDateEntryAllowed.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BackDateEntryAllowed.TabIndex = 2
        Me.Chk_BackDateEntryAllowed.UseVisualStyleBackColor = True
        '
        'Txt_BackDateEntryAllowedDays
        '
        Me.Txt_BackDateEntryAllowedDays.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_BackDateEntryAllowedDays.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_BackDateEntryAllowedDays.Location = New System.Drawing.Point(172, 3)
        Me.Txt_BackDateEntryAllowedDays.Name = "Txt_BackDateEntryAllowedDays"
        Me.Txt_BackDateEntryAllowedDays.Size = New System.Drawing.Size(39, 22)
        Me.Txt_BackDateEntryAllowedDays.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 26)
        Me.Label1.TabIndex = 5008
        Me.Label1.Text = "Back date entry allowed"
        '
        'Chk_Company
        '
        Me.Chk_Company.AutoSize = True
        Me.Chk_Company.Checked = True
        Me.Chk_Company.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Company.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Company.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Company.Location = New System.Drawing.Point(551, 29)
        Me.Chk_Company.Name = "Chk_Company"
        Me.Chk_Company.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Company.TabIndex = 8
        Me.Chk_Company.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_Company
        '
        Me.SlcMultiCombo_Company.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Company.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Company.Location = New System.Drawing.Point(571, 29)
        Me.SlcMultiCombo_Company.MyId = ""
        Me.SlcMultiCombo_Company.MyText = ""
        Me.SlcMultiCombo_Company.Name = "SlcMultiCombo_Company"
        Me.SlcMultiCombo_Company.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Company.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(471, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 15)
        Me.Label3.TabIndex = 5006
        Me.Label3.Text = "Fiscal Year"
        '
        'Chk_FiscalYear
        '
        Me.Chk_FiscalYear.AutoSize = True
        Me.Chk_FiscalYear.Checked = True
        Me.Chk_FiscalYear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_FiscalYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_FiscalYear.Location = New System.Drawing.Point(551, 3)
        Me.Chk_FiscalYear.Name = "Chk_FiscalYear"
        Me.Chk_FiscalYear.Size = New System.Drawing.Size(12, 11)
        Me.Chk_FiscalYear.TabIndex = 6
        Me.Chk_FiscalYear.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_FiscalYear
        '
        Me.SlcMultiCombo_FiscalYear.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FiscalYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FiscalYear.Location = New System.Drawing.Point(571, 3)
        Me.SlcMultiCombo_FiscalYear.MyId = ""
        Me.SlcMultiCombo_FiscalYear.MyText = ""
        Me.SlcMultiCombo_FiscalYear.Name = "SlcMultiCombo_FiscalYear"
        Me.SlcMultiCombo_FiscalYear.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_FiscalYear.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(471, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 15)
        Me.Label2.TabIndex = 5003
        Me.Label2.Text = "Company"
        '
        'Txt_Password
        '
        Me.Txt_Password.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Password.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Password.Location = New System.Drawing.Point(135, 50)
        Me.Txt_Password.Name = "Txt_Password"
        Me.Txt_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.Txt_Password.Size = New System.Drawing.Size(164, 33)
        Me.Txt_Password.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(6, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 25)
        Me.Label4.TabIndex = 5000
        Me.Label4.Text = "User Name"
        '
        'Txt_UserId
        '
        Me.Txt_UserId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_UserId.Enabled = False
        Me.Txt_UserId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_UserId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_UserId.Location = New System.Drawing.Point(1140, 37)
        Me.Txt_UserId.Name = "Txt_UserId"
        Me.Txt_UserId.Size = New System.Drawing.Size(45, 23)
        Me.Txt_UserId.TabIndex = 5000
        Me.Txt_UserId.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Grd_RightsDetail)
        Me.Panel1.Controls.Add(Me.Grd_Rights)
        Me.Panel1.Controls.Add(Me.Tb_AddDeleteEditD)
        Me.Panel1.Location = New System.Drawing.Point(3, 222)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 388)
        Me.Panel1.TabIndex = 30
        '
        'Grd_RightsDetail
        '
        Me.Grd_RightsDetail.AllowUserToAddRows = False
        Me.Grd_RightsDetail.AllowUserToDeleteRows = False
        Me.Grd_RightsDetail.AllowUserToResizeColumns = False
        Me.Grd_RightsDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_RightsDetail.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_RightsDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RightsDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_RightsDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_RightsDetail.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_RightsDetail.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_RightsDetail.GridColor = System.Drawing.Color.White
        Me.Grd_RightsDetail.Location = New System.Drawing.Point(102, 208)
        Me.Grd_RightsDetail.MultiSelect = False
        Me.Grd_RightsDetail.Name = "Grd_RightsDetail"
        Me.Grd_RightsDetail.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RightsDetail.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_RightsDetail.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_RightsDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_RightsDetail.ShowCellErrors = False
        Me.Grd_RightsDetail.ShowEditingIcon = False
        Me.Grd_RightsDetail.ShowRowErrors = False
        Me.Grd_RightsDetail.Size = New System.Drawing.Size(806, 154)
        Me.Grd_RightsDetail.TabIndex = 13068
        Me.Grd_RightsDetail.Visible = False
        '
        'Grd_Rights
        '
        Me.Grd_Rights.AllowUserToAddRows = False
        Me.Grd_Rights.AllowUserToDeleteRows = False
        Me.Grd_Rights.AllowUserToResizeColumns = False
        Me.Grd_Rights.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Rights.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Rights.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Rights.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_Rights.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_Rights.DefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Rights.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Rights.GridColor = System.Drawing.Color.White
        Me.Grd_Rights.Location = New System.Drawing.Point(7, 38)
        Me.Grd_Rights.MultiSelect = False
        Me.Grd_Rights.Name = "Grd_Rights"
        Me.Grd_Rights.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Rights.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Rights.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.Grd_Rights.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Rights.ShowCellErrors = False
        Me.Grd_Rights.ShowEditingIcon = False
        Me.Grd_Rights.ShowRowErrors = False
        Me.Grd_Rights.Size = New System.Drawing.Size(901, 335)
        Me.Grd_Rights.TabIndex = 13067
        '
        'Tb_AddDeleteEditD
        '
        Me.Tb_AddDeleteEditD.BackColor = System.Drawing.Color.Gold
        Me.Tb_AddDeleteEditD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddD, Me.Tb_DeleteD, Me.Tb_EditD})
        Me.Tb_AddDeleteEditD.Location = New System.Drawing.Point(5, 1)
        Me.Tb_AddDeleteEditD.Name = "Tb_AddDeleteEditD"
        Me.Tb_AddDeleteEditD.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEditD.TabIndex = 25
        Me.Tb_AddDeleteEditD.Text = "ToolStrip3"
        Me.Tb_AddDeleteEditD.Visible = False
        '
        'Tb_AddD
        '
        Me.Tb_AddD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_AddD.Image = CType(resources.GetObject("Tb_AddD.Image"), System.Drawing.Image)
        Me.Tb_AddD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddD.Name = "Tb_AddD"
        Me.Tb_AddD.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddD.Text = "&Add"
        '
        'Tb_DeleteD
        '
        Me.Tb_DeleteD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteD.Image = CType(resources.GetObject("Tb_DeleteD.Image"), System.Drawing.Image)
        Me.Tb_DeleteD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteD.Name = "Tb_DeleteD"
        Me.Tb_DeleteD.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteD.Text = "&Delete"
        '
        'Tb_EditD
        '
        Me.Tb_EditD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_EditD.Image = CType(resources.GetObject("Tb_EditD.Image"), System.Drawing.Image)
        Me.Tb_EditD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditD.Name = "Tb_EditD"
        Me.Tb_EditD.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditD.Text = "&Edit"
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1186, 34)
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
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(1, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13065
        Me.Cmd_ShowMenu.Text = "Sho&w Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 735)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.ShowItemToolTips = False
        Me.Tb_Navigation.Size = New System.Drawing.Size(1186, 33)
        Me.Tb_Navigation.TabIndex = 13070
        Me.Tb_Navigation.Text = "ToolStrip2"
        Me.Tb_Navigation.Visible = False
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
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_AddLike, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.tb_close})
        Me.Tb_Main.Location = New System.Drawing.Point(4, 35)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(252, 39)
        Me.Tb_Main.TabIndex = 13071
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'Tb_Add
        '
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.AddChildToolStripMenuItem})
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Image = CType(resources.GetObject("Tb_Add.Image"), System.Drawing.Image)
        Me.Tb_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Add.Size = New System.Drawing.Size(58, 32)
        Me.Tb_Add.Text = "&Add"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(144, 24)
        Me.AddToolStripMenuItem.Text = "Add"
        '
        'AddChildToolStripMenuItem
        '
        Me.AddChildToolStripMenuItem.Name = "AddChildToolStripMenuItem"
        Me.AddChildToolStripMenuItem.Size = New System.Drawing.Size(144, 24)
        Me.AddChildToolStripMenuItem.Text = "Add Child"
        '
        'Tb_AddLike
        '
        Me.Tb_AddLike.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AddLike.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddLike.ForeColor = System.Drawing.Color.White
        Me.Tb_AddLike.Image = CType(resources.GetObject("Tb_AddLike.Image"), System.Drawing.Image)
        Me.Tb_AddLike.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddLike.Name = "Tb_AddLike"
        Me.Tb_AddLike.Size = New System.Drawing.Size(71, 32)
        Me.Tb_AddLike.Text = "Add &Like"
        Me.Tb_AddLike.Visible = False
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
        'tb_close
        '
        Me.tb_close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_close.BackColor = System.Drawing.Color.Coral
        Me.tb_close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_close.ForeColor = System.Drawing.Color.White
        Me.tb_close.Image = CType(resources.GetObject("tb_close.Image"), System.Drawing.Image)
        Me.tb_close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_close.Name = "tb_close"
        Me.tb_close.Size = New System.Drawing.Size(49, 32)
        Me.tb_close.Text = "&Close"
        '
        'Chk_Middleman
        '
        Me.Chk_Middleman.AutoSize = True
        Me.Chk_Middleman.Checked = True
        Me.Chk_Middleman.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Middleman.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Middleman.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Middleman.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Middleman.Location = New System.Drawing.Point(83, 55)
        Me.Chk_Middleman.Name = "Chk_Middleman"
        Me.Chk_Middleman.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Middleman.TabIndex = 4
        Me.Chk_Middleman.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_Middleman
        '
        Me.SlcMultiCombo_Middleman.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Middleman.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Middleman.Location = New System.Drawing.Point(103, 55)
        Me.SlcMultiCombo_Middleman.MyId = ""
        Me.SlcMultiCombo_Middleman.MyText = ""
        Me.SlcMultiCombo_Middleman.Name = "SlcMultiCombo_Middleman"
        Me.SlcMultiCombo_Middleman.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Middleman.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 15)
        Me.Label9.TabIndex = 5022
        Me.Label9.Text = "Middleman"
        '
        'Chk_PaymentTerms
        '
        Me.Chk_PaymentTerms.AutoSize = True
        Me.Chk_PaymentTerms.Checked = True
        Me.Chk_PaymentTerms.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_PaymentTerms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_PaymentTerms.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_PaymentTerms.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_PaymentTerms.Location = New System.Drawing.Point(83, 81)
        Me.Chk_PaymentTerms.Name = "Chk_PaymentTerms"
        Me.Chk_PaymentTerms.Size = New System.Drawing.Size(12, 11)
        Me.Chk_PaymentTerms.TabIndex = 6
        Me.Chk_PaymentTerms.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_PaymentTerms
        '
        Me.SlcMultiCombo_PaymentTerms.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_PaymentTerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_PaymentTerms.Location = New System.Drawing.Point(103, 81)
        Me.SlcMultiCombo_PaymentTerms.MyId = ""
        Me.SlcMultiCombo_PaymentTerms.MyText = ""
        Me.SlcMultiCombo_PaymentTerms.Name = "SlcMultiCombo_PaymentTerms"
        Me.SlcMultiCombo_PaymentTerms.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_PaymentTerms.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(3, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 26)
        Me.Label10.TabIndex = 5025
        Me.Label10.Text = "Payment Terms"
        '
        'Chk_Currency
        '
        Me.Chk_Currency.AutoSize = True
        Me.Chk_Currency.Checked = True
        Me.Chk_Currency.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Currency.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Currency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Currency.Location = New System.Drawing.Point(83, 107)
        Me.Chk_Currency.Name = "Chk_Currency"
        Me.Chk_Currency.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Currency.TabIndex = 8
        Me.Chk_Currency.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_Currency
        '
        Me.SlcMultiCombo_Currency.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Currency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Currency.Location = New System.Drawing.Point(103, 107)
        Me.SlcMultiCombo_Currency.MyId = ""
        Me.SlcMultiCombo_Currency.MyText = ""
        Me.SlcMultiCombo_Currency.Name = "SlcMultiCombo_Currency"
        Me.SlcMultiCombo_Currency.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Currency.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 15)
        Me.Label11.TabIndex = 5028
        Me.Label11.Text = "Currency"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Tab_Credentials)
        Me.TabControl1.Controls.Add(Me.Tab_Misc)
        Me.TabControl1.Controls.Add(Me.Tab_Accounts)
        Me.TabControl1.Controls.Add(Me.Tab_Inventory)
        Me.TabControl1.Controls.Add(Me.Tab_Backup)
        Me.TabControl1.Controls.Add(Me.Tab_Election)
        Me.TabControl1.Controls.Add(Me.Tab_NewsMIS)
        Me.TabControl1.Controls.Add(Me.Tab_FbrPos)
        Me.TabControl1.Controls.Add(Me.Tab_HMS)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(919, 213)
        Me.TabControl1.TabIndex = 13068
        '
        'Tab_Credentials
        '
        Me.Tab_Credentials.Controls.Add(Me.Panel_WorkingHours)
        Me.Tab_Credentials.Controls.Add(Me.Lbl_AuditUser)
        Me.Tab_Credentials.Controls.Add(Me.Chk_AuditUser)
        Me.Tab_Credentials.Controls.Add(Me.TableLayoutPanel5)
        Me.Tab_Credentials.Controls.Add(Me.Label23)
        Me.Tab_Credentials.Controls.Add(Me.Chk_ShowHidePassword)
        Me.Tab_Credentials.Controls.Add(Me.Label22)
        Me.Tab_Credentials.Controls.Add(Me.Txt_Message)
        Me.Tab_Credentials.Controls.Add(Me.Cmb_UserType)
        Me.Tab_Credentials.Controls.Add(Me.Label20)
        Me.Tab_Credentials.Controls.Add(Me.Dt_ValildUpto)
        Me.Tab_Credentials.Controls.Add(Me.Lbl_ValildUpto)
        Me.Tab_Credentials.Controls.Add(Me.Label4)
        Me.Tab_Credentials.Controls.Add(Me.Txt_UserName)
        Me.Tab_Credentials.Controls.Add(Me.Txt_Password)
        Me.Tab_Credentials.Controls.Add(Me.Label21)
        Me.Tab_Credentials.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Credentials.Name = "Tab_Credentials"
        Me.Tab_Credentials.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Credentials.Size = New System.Drawing.Size(911, 187)
        Me.Tab_Credentials.TabIndex = 0
        Me.Tab_Credentials.Text = "Credentials"
        Me.Tab_Credentials.UseVisualStyleBackColor = True
        '
        'Panel_WorkingHours
        '
        Me.Panel_WorkingHours.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_WorkingHours.Controls.Add(Me.Lbl_WorkingDays)
        Me.Panel_WorkingHours.Controls.Add(Me.Panel_DeliveryDays)
        Me.Panel_WorkingHours.Controls.Add(Me.ToolStrip1)
        Me.Panel_WorkingHours.Controls.Add(Me.Dt_WorkingHoursEnd)
        Me.Panel_WorkingHours.Controls.Add(Me.Lbl_WorkingHours)
        Me.Panel_WorkingHours.Controls.Add(Me.Chk_WorkingHours)
        Me.Panel_WorkingHours.Controls.Add(Me.Dt_WorkingHoursStart)
        Me.Panel_WorkingHours.Location = New System.Drawing.Point(373, 89)
        Me.Panel_WorkingHours.Name = "Panel_WorkingHours"
        Me.Panel_WorkingHours.Size = New System.Drawing.Size(531, 77)
        Me.Panel_WorkingHours.TabIndex = 13077
        '
        'Lbl_WorkingDays
        '
        Me.Lbl_WorkingDays.AutoSize = True
        Me.Lbl_WorkingDays.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Lbl_WorkingDays.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WorkingDays.Location = New System.Drawing.Point(2, 38)
        Me.Lbl_WorkingDays.Name = "Lbl_WorkingDays"
        Me.Lbl_WorkingDays.Size = New System.Drawing.Size(128, 25)
        Me.Lbl_WorkingDays.TabIndex = 13078
        Me.Lbl_WorkingDays.Text = "Working Days"
        '
        'Panel_DeliveryDays
        '
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDsunday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDMonday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDsat)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDTuesday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDfri)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDwednesday)
        Me.Panel_DeliveryDays.Controls.Add(Me.chk_DDthursday)
        Me.Panel_DeliveryDays.Location = New System.Drawing.Point(144, 41)
        Me.Panel_DeliveryDays.Name = "Panel_DeliveryDays"
        Me.Panel_DeliveryDays.Size = New System.Drawing.Size(384, 26)
        Me.Panel_DeliveryDays.TabIndex = 13077
        '
        'chk_DDsunday
        '
        Me.chk_DDsunday.AutoSize = True
        Me.chk_DDsunday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDsunday.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDsunday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDsunday.Location = New System.Drawing.Point(3, 3)
        Me.chk_DDsunday.Name = "chk_DDsunday"
        Me.chk_DDsunday.Size = New System.Drawing.Size(53, 25)
        Me.chk_DDsunday.TabIndex = 0
        Me.chk_DDsunday.Tag = "1"
        Me.chk_DDsunday.Text = "Sun"
        Me.chk_DDsunday.UseVisualStyleBackColor = True
        '
        'chk_DDMonday
        '
        Me.chk_DDMonday.AutoSize = True
        Me.chk_DDMonday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDMonday.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDMonday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDMonday.Location = New System.Drawing.Point(56, 3)
        Me.chk_DDMonday.Name = "chk_DDMonday"
        Me.chk_DDMonday.Size = New System.Drawing.Size(58, 25)
        Me.chk_DDMonday.TabIndex = 1
        Me.chk_DDMonday.Tag = "2"
        Me.chk_DDMonday.Text = "Mon"
        Me.chk_DDMonday.UseVisualStyleBackColor = True
        '
        'chk_DDsat
        '
        Me.chk_DDsat.AutoSize = True
        Me.chk_DDsat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDsat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDsat.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDsat.Location = New System.Drawing.Point(335, 3)
        Me.chk_DDsat.Name = "chk_DDsat"
        Me.chk_DDsat.Size = New System.Drawing.Size(48, 25)
        Me.chk_DDsat.TabIndex = 6
        Me.chk_DDsat.Tag = "7"
        Me.chk_DDsat.Text = "Sat"
        Me.chk_DDsat.UseVisualStyleBackColor = True
        '
        'chk_DDTuesday
        '
        Me.chk_DDTuesday.AutoSize = True
        Me.chk_DDTuesday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDTuesday.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDTuesday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDTuesday.Location = New System.Drawing.Point(114, 3)
        Me.chk_DDTuesday.Name = "chk_DDTuesday"
        Me.chk_DDTuesday.Size = New System.Drawing.Size(51, 25)
        Me.chk_DDTuesday.TabIndex = 2
        Me.chk_DDTuesday.Tag = "3"
        Me.chk_DDTuesday.Text = "Tue"
        Me.chk_DDTuesday.UseVisualStyleBackColor = True
        '
        'chk_DDfri
        '
        Me.chk_DDfri.AutoSize = True
        Me.chk_DDfri.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDfri.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDfri.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDfri.Location = New System.Drawing.Point(285, 3)
        Me.chk_DDfri.Name = "chk_DDfri"
        Me.chk_DDfri.Size = New System.Drawing.Size(44, 25)
        Me.chk_DDfri.TabIndex = 5
        Me.chk_DDfri.Tag = "6"
        Me.chk_DDfri.Text = "Fri"
        Me.chk_DDfri.UseVisualStyleBackColor = True
        '
        'chk_DDwednesday
        '
        Me.chk_DDwednesday.AutoSize = True
        Me.chk_DDwednesday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDwednesday.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDwednesday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDwednesday.Location = New System.Drawing.Point(165, 3)
        Me.chk_DDwednesday.Name = "chk_DDwednesday"
        Me.chk_DDwednesday.Size = New System.Drawing.Size(57, 25)
        Me.chk_DDwednesday.TabIndex = 3
        Me.chk_DDwednesday.Tag = "4"
        Me.chk_DDwednesday.Text = "Wed"
        Me.chk_DDwednesday.UseVisualStyleBackColor = True
        '
        'chk_DDthursday
        '
        Me.chk_DDthursday.AutoSize = True
        Me.chk_DDthursday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DDthursday.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DDthursday.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chk_DDthursday.Location = New System.Drawing.Point(223, 3)
        Me.chk_DDthursday.Name = "chk_DDthursday"
        Me.chk_DDthursday.Size = New System.Drawing.Size(65, 25)
        Me.chk_DDthursday.TabIndex = 4
        Me.chk_DDthursday.Tag = "5"
        Me.chk_DDthursday.Text = "Thurs"
        Me.chk_DDthursday.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Gold
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(5, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(111, 25)
        Me.ToolStrip1.TabIndex = 25
        Me.ToolStrip1.Text = "ToolStrip3"
        Me.ToolStrip1.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripButton1.Text = "&Add"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(44, 22)
        Me.ToolStripButton2.Text = "&Delete"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(31, 22)
        Me.ToolStripButton3.Text = "&Edit"
        '
        'Dt_WorkingHoursEnd
        '
        Me.Dt_WorkingHoursEnd.CustomFormat = "hh:mm tt"
        Me.Dt_WorkingHoursEnd.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Dt_WorkingHoursEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_WorkingHoursEnd.Location = New System.Drawing.Point(282, 6)
        Me.Dt_WorkingHoursEnd.Name = "Dt_WorkingHoursEnd"
        Me.Dt_WorkingHoursEnd.ShowUpDown = True
        Me.Dt_WorkingHoursEnd.Size = New System.Drawing.Size(104, 33)
        Me.Dt_WorkingHoursEnd.TabIndex = 13076
        Me.Dt_WorkingHoursEnd.Value = New Date(2025, 8, 1, 23, 59, 0, 0)
        '
        'Lbl_WorkingHours
        '
        Me.Lbl_WorkingHours.AutoSize = True
        Me.Lbl_WorkingHours.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Lbl_WorkingHours.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WorkingHours.Location = New System.Drawing.Point(2, 7)
        Me.Lbl_WorkingHours.Name = "Lbl_WorkingHours"
        Me.Lbl_WorkingHours.Size = New System.Drawing.Size(138, 25)
        Me.Lbl_WorkingHours.TabIndex = 13074
        Me.Lbl_WorkingHours.Text = "Working Hours"
        '
        'Chk_WorkingHours
        '
        Me.Chk_WorkingHours.AutoSize = True
        Me.Chk_WorkingHours.Location = New System.Drawing.Point(146, 15)
        Me.Chk_WorkingHours.Name = "Chk_WorkingHours"
        Me.Chk_WorkingHours.Size = New System.Drawing.Size(15, 14)
        Me.Chk_WorkingHours.TabIndex = 13075
        Me.Chk_WorkingHours.UseVisualStyleBackColor = True
        '
        'Dt_WorkingHoursStart
        '
        Me.Dt_WorkingHoursStart.CustomFormat = "hh:mm tt"
        Me.Dt_WorkingHoursStart.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Dt_WorkingHoursStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_WorkingHoursStart.Location = New System.Drawing.Point(169, 5)
        Me.Dt_WorkingHoursStart.Name = "Dt_WorkingHoursStart"
        Me.Dt_WorkingHoursStart.ShowUpDown = True
        Me.Dt_WorkingHoursStart.Size = New System.Drawing.Size(108, 33)
        Me.Dt_WorkingHoursStart.TabIndex = 13073
        Me.Dt_WorkingHoursStart.Value = New Date(2025, 8, 1, 0, 0, 0, 0)
        '
        'Lbl_AuditUser
        '
        Me.Lbl_AuditUser.AutoSize = True
        Me.Lbl_AuditUser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AuditUser.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AuditUser.Location = New System.Drawing.Point(868, 16)
        Me.Lbl_AuditUser.Name = "Lbl_AuditUser"
        Me.Lbl_AuditUser.Size = New System.Drawing.Size(36, 15)
        Me.Lbl_AuditUser.TabIndex = 13072
        Me.Lbl_AuditUser.Text = "Audit"
        '
        'Chk_AuditUser
        '
        Me.Chk_AuditUser.AutoSize = True
        Me.Chk_AuditUser.Location = New System.Drawing.Point(853, 16)
        Me.Chk_AuditUser.Name = "Chk_AuditUser"
        Me.Chk_AuditUser.Size = New System.Drawing.Size(15, 14)
        Me.Chk_AuditUser.TabIndex = 13071
        Me.Chk_AuditUser.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 282.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.SlcMultiCombo_Coa, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(7, 130)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(400, 30)
        Me.TableLayoutPanel5.TabIndex = 13070
        Me.TableLayoutPanel5.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 25)
        Me.Label24.TabIndex = 13065
        Me.Label24.Text = "Ledger A/C."
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(121, 3)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(276, 20)
        Me.SlcMultiCombo_Coa.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(303, 68)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 15)
        Me.Label23.TabIndex = 5008
        Me.Label23.Text = "Show/Hide"
        '
        'Chk_ShowHidePassword
        '
        Me.Chk_ShowHidePassword.AutoSize = True
        Me.Chk_ShowHidePassword.Location = New System.Drawing.Point(306, 51)
        Me.Chk_ShowHidePassword.Name = "Chk_ShowHidePassword"
        Me.Chk_ShowHidePassword.Size = New System.Drawing.Size(15, 14)
        Me.Chk_ShowHidePassword.TabIndex = 5007
        Me.Chk_ShowHidePassword.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(368, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 25)
        Me.Label22.TabIndex = 5006
        Me.Label22.Text = "Message"
        '
        'Txt_Message
        '
        Me.Txt_Message.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Message.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Message.Location = New System.Drawing.Point(490, 50)
        Me.Txt_Message.Name = "Txt_Message"
        Me.Txt_Message.Size = New System.Drawing.Size(414, 33)
        Me.Txt_Message.TabIndex = 5005
        '
        'Cmb_UserType
        '
        Me.Cmb_UserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UserType.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Cmb_UserType.FormattingEnabled = True
        Me.Cmb_UserType.Items.AddRange(New Object() {"Win User", "Web User"})
        Me.Cmb_UserType.Location = New System.Drawing.Point(489, 14)
        Me.Cmb_UserType.Name = "Cmb_UserType"
        Me.Cmb_UserType.Size = New System.Drawing.Size(151, 33)
        Me.Cmb_UserType.TabIndex = 5004
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(368, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, 25)
        Me.Label20.TabIndex = 5003
        Me.Label20.Text = "User Type"
        '
        'Dt_ValildUpto
        '
        Me.Dt_ValildUpto.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ValildUpto.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Dt_ValildUpto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ValildUpto.Location = New System.Drawing.Point(135, 89)
        Me.Dt_ValildUpto.Name = "Dt_ValildUpto"
        Me.Dt_ValildUpto.Size = New System.Drawing.Size(223, 33)
        Me.Dt_ValildUpto.TabIndex = 5001
        '
        'Lbl_ValildUpto
        '
        Me.Lbl_ValildUpto.AutoSize = True
        Me.Lbl_ValildUpto.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Lbl_ValildUpto.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ValildUpto.Location = New System.Drawing.Point(6, 95)
        Me.Lbl_ValildUpto.Name = "Lbl_ValildUpto"
        Me.Lbl_ValildUpto.Size = New System.Drawing.Size(100, 25)
        Me.Lbl_ValildUpto.TabIndex = 5002
        Me.Lbl_ValildUpto.Text = "Valid Upto"
        Me.Lbl_ValildUpto.Visible = False
        '
        'Tab_Misc
        '
        Me.Tab_Misc.Controls.Add(Me.TableLayoutPanel1)
        Me.Tab_Misc.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Misc.Name = "Tab_Misc"
        Me.Tab_Misc.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Misc.Size = New System.Drawing.Size(911, 187)
        Me.Tab_Misc.TabIndex = 6
        Me.Tab_Misc.Text = "Misc"
        Me.Tab_Misc.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 149.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 299.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 299.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Chk_Tag, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Tag, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Tag, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Letterhead, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Chk_Letterhead, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_FiscalYear, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Company, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Chk_Company, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Chk_FiscalYear, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Chk_BackDateEntryAllowed, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_BackDateEntryAllowedDays, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Chk_TimeServer, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_TimeServer, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_StartupVouchertype, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_MultiLoginAllowed, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Chk_MultiLoginAllowed, 1, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(861, 122)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Chk_Tag
        '
        Me.Chk_Tag.AutoSize = True
        Me.Chk_Tag.Checked = True
        Me.Chk_Tag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Tag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Tag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Tag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Tag.Location = New System.Drawing.Point(152, 81)
        Me.Chk_Tag.Name = "Chk_Tag"
        Me.Chk_Tag.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Tag.TabIndex = 13068
        Me.Chk_Tag.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_Tag
        '
        Me.SlcMultiCombo_Tag.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Tag.Location = New System.Drawing.Point(172, 81)
        Me.SlcMultiCombo_Tag.MyId = ""
        Me.SlcMultiCombo_Tag.MyText = ""
        Me.SlcMultiCombo_Tag.Name = "SlcMultiCombo_Tag"
        Me.SlcMultiCombo_Tag.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Tag.TabIndex = 13069
        '
        'Lbl_Tag
        '
        Me.Lbl_Tag.AutoSize = True
        Me.Lbl_Tag.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Lbl_Tag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tag.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_Tag.Name = "Lbl_Tag"
        Me.Lbl_Tag.Size = New System.Drawing.Size(66, 15)
        Me.Lbl_Tag.TabIndex = 5011
        Me.Lbl_Tag.Text = "Default Tag"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(3, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 13)
        Me.Label18.TabIndex = 5021
        Me.Label18.Text = "Time Server"
        '
        'Chk_TimeServer
        '
        Me.Chk_TimeServer.AutoSize = True
        Me.Chk_TimeServer.Checked = True
        Me.Chk_TimeServer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_TimeServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_TimeServer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_TimeServer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_TimeServer.Location = New System.Drawing.Point(152, 29)
        Me.Chk_TimeServer.Name = "Chk_TimeServer"
        Me.Chk_TimeServer.Size = New System.Drawing.Size(12, 11)
        Me.Chk_TimeServer.TabIndex = 4
        Me.Chk_TimeServer.UseVisualStyleBackColor = True
        '
        'Txt_TimeServer
        '
        Me.Txt_TimeServer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TimeServer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TimeServer.Location = New System.Drawing.Point(172, 29)
        Me.Txt_TimeServer.Name = "Txt_TimeServer"
        Me.Txt_TimeServer.Size = New System.Drawing.Size(131, 23)
        Me.Txt_TimeServer.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(471, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 26)
        Me.Label8.TabIndex = 5010
        Me.Label8.Text = "Startup Module"
        '
        'SlcMultiCombo_StartupVouchertype
        '
        Me.SlcMultiCombo_StartupVouchertype.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_StartupVouchertype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_StartupVouchertype.Location = New System.Drawing.Point(571, 81)
        Me.SlcMultiCombo_StartupVouchertype.MyId = ""
        Me.SlcMultiCombo_StartupVouchertype.MyText = ""
        Me.SlcMultiCombo_StartupVouchertype.Name = "SlcMultiCombo_StartupVouchertype"
        Me.SlcMultiCombo_StartupVouchertype.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_StartupVouchertype.TabIndex = 5022
        '
        'Lbl_MultiLoginAllowed
        '
        Me.Lbl_MultiLoginAllowed.AutoSize = True
        Me.Lbl_MultiLoginAllowed.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_MultiLoginAllowed.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MultiLoginAllowed.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_MultiLoginAllowed.Name = "Lbl_MultiLoginAllowed"
        Me.Lbl_MultiLoginAllowed.Size = New System.Drawing.Size(111, 13)
        Me.Lbl_MultiLoginAllowed.TabIndex = 5023
        Me.Lbl_MultiLoginAllowed.Text = "Multi Login Allowed"
        '
        'Chk_MultiLoginAllowed
        '
        Me.Chk_MultiLoginAllowed.AutoSize = True
        Me.Chk_MultiLoginAllowed.Checked = True
        Me.Chk_MultiLoginAllowed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_MultiLoginAllowed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_MultiLoginAllowed.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_MultiLoginAllowed.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_MultiLoginAllowed.Location = New System.Drawing.Point(152, 55)
        Me.Chk_MultiLoginAllowed.Name = "Chk_MultiLoginAllowed"
        Me.Chk_MultiLoginAllowed.Size = New System.Drawing.Size(12, 11)
        Me.Chk_MultiLoginAllowed.TabIndex = 5024
        Me.Chk_MultiLoginAllowed.UseVisualStyleBackColor = True
        '
        'Tab_Accounts
        '
        Me.Tab_Accounts.Controls.Add(Me.TableLayoutPanel2)
        Me.Tab_Accounts.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Accounts.Name = "Tab_Accounts"
        Me.Tab_Accounts.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Accounts.Size = New System.Drawing.Size(911, 187)
        Me.Tab_Accounts.TabIndex = 2
        Me.Tab_Accounts.Text = "Accounts"
        Me.Tab_Accounts.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 427.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Chk_DeductionBook, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Chk_CashBook, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SlcMultiCombo_DeductionBook, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.SlcMultiCombo_CashBook, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.SlcMultiCombo_BankBook, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Chk_BankBook, 1, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(7, 6)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(527, 107)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 15)
        Me.Label12.TabIndex = 5037
        Me.Label12.Text = "Cash Book"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(3, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 15)
        Me.Label15.TabIndex = 5043
        Me.Label15.Text = "Deduction"
        '
        'Chk_DeductionBook
        '
        Me.Chk_DeductionBook.AutoSize = True
        Me.Chk_DeductionBook.Checked = True
        Me.Chk_DeductionBook.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_DeductionBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_DeductionBook.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_DeductionBook.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_DeductionBook.Location = New System.Drawing.Point(83, 55)
        Me.Chk_DeductionBook.Name = "Chk_DeductionBook"
        Me.Chk_DeductionBook.Size = New System.Drawing.Size(12, 11)
        Me.Chk_DeductionBook.TabIndex = 4
        Me.Chk_DeductionBook.UseVisualStyleBackColor = True
        '
        'Chk_CashBook
        '
        Me.Chk_CashBook.AutoSize = True
        Me.Chk_CashBook.Checked = True
        Me.Chk_CashBook.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_CashBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_CashBook.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_CashBook.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_CashBook.Location = New System.Drawing.Point(83, 3)
        Me.Chk_CashBook.Name = "Chk_CashBook"
        Me.Chk_CashBook.Size = New System.Drawing.Size(12, 11)
        Me.Chk_CashBook.TabIndex = 0
        Me.Chk_CashBook.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_DeductionBook
        '
        Me.SlcMultiCombo_DeductionBook.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_DeductionBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_DeductionBook.Location = New System.Drawing.Point(103, 55)
        Me.SlcMultiCombo_DeductionBook.MyId = ""
        Me.SlcMultiCombo_DeductionBook.MyText = ""
        Me.SlcMultiCombo_DeductionBook.Name = "SlcMultiCombo_DeductionBook"
        Me.SlcMultiCombo_DeductionBook.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_DeductionBook.TabIndex = 5
        '
        'SlcMultiCombo_CashBook
        '
        Me.SlcMultiCombo_CashBook.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CashBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CashBook.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_CashBook.MyId = ""
        Me.SlcMultiCombo_CashBook.MyText = ""
        Me.SlcMultiCombo_CashBook.Name = "SlcMultiCombo_CashBook"
        Me.SlcMultiCombo_CashBook.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CashBook.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(3, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 15)
        Me.Label13.TabIndex = 5040
        Me.Label13.Text = "Bank"
        '
        'SlcMultiCombo_BankBook
        '
        Me.SlcMultiCombo_BankBook.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BankBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BankBook.Location = New System.Drawing.Point(103, 29)
        Me.SlcMultiCombo_BankBook.MyId = ""
        Me.SlcMultiCombo_BankBook.MyText = ""
        Me.SlcMultiCombo_BankBook.Name = "SlcMultiCombo_BankBook"
        Me.SlcMultiCombo_BankBook.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_BankBook.TabIndex = 3
        '
        'Chk_BankBook
        '
        Me.Chk_BankBook.AutoSize = True
        Me.Chk_BankBook.Checked = True
        Me.Chk_BankBook.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_BankBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_BankBook.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BankBook.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_BankBook.Location = New System.Drawing.Point(83, 29)
        Me.Chk_BankBook.Name = "Chk_BankBook"
        Me.Chk_BankBook.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BankBook.TabIndex = 2
        Me.Chk_BankBook.UseVisualStyleBackColor = True
        '
        'Tab_Inventory
        '
        Me.Tab_Inventory.Controls.Add(Me.TableLayoutPanel7)
        Me.Tab_Inventory.Controls.Add(Me.TableLayoutPanel3)
        Me.Tab_Inventory.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Inventory.Name = "Tab_Inventory"
        Me.Tab_Inventory.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Inventory.Size = New System.Drawing.Size(911, 187)
        Me.Tab_Inventory.TabIndex = 1
        Me.Tab_Inventory.Text = "Inventory"
        Me.Tab_Inventory.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 376.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.SlcMultiCombo_DeliveryRoutes, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Lbl_DeliveryRoutes, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Chk_DeliveryRoutes, 1, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(405, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(476, 132)
        Me.TableLayoutPanel7.TabIndex = 2
        '
        'SlcMultiCombo_DeliveryRoutes
        '
        Me.SlcMultiCombo_DeliveryRoutes.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_DeliveryRoutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_DeliveryRoutes.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_DeliveryRoutes.MyId = ""
        Me.SlcMultiCombo_DeliveryRoutes.MyText = ""
        Me.SlcMultiCombo_DeliveryRoutes.Name = "SlcMultiCombo_DeliveryRoutes"
        Me.SlcMultiCombo_DeliveryRoutes.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_DeliveryRoutes.TabIndex = 1
        '
        'Lbl_DeliveryRoutes
        '
        Me.Lbl_DeliveryRoutes.AutoSize = True
        Me.Lbl_DeliveryRoutes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Lbl_DeliveryRoutes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DeliveryRoutes.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DeliveryRoutes.Name = "Lbl_DeliveryRoutes"
        Me.Lbl_DeliveryRoutes.Size = New System.Drawing.Size(52, 30)
        Me.Lbl_DeliveryRoutes.TabIndex = 5013
        Me.Lbl_DeliveryRoutes.Text = "Delivery Routes"
        '
        'Chk_DeliveryRoutes
        '
        Me.Chk_DeliveryRoutes.AutoSize = True
        Me.Chk_DeliveryRoutes.Checked = True
        Me.Chk_DeliveryRoutes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_DeliveryRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_DeliveryRoutes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_DeliveryRoutes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_DeliveryRoutes.Location = New System.Drawing.Point(83, 3)
        Me.Chk_DeliveryRoutes.Name = "Chk_DeliveryRoutes"
        Me.Chk_DeliveryRoutes.Size = New System.Drawing.Size(12, 11)
        Me.Chk_DeliveryRoutes.TabIndex = 0
        Me.Chk_DeliveryRoutes.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 376.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.SlcMultiCombo_Location, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Chk_Currency, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.SlcMultiCombo_Rep, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.SlcMultiCombo_Currency, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Chk_PaymentTerms, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.SlcMultiCombo_Middleman, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.SlcMultiCombo_PaymentTerms, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Chk_Location, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Chk_Middleman, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Chk_Rep, 1, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(5, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(394, 132)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Tab_Backup
        '
        Me.Tab_Backup.Controls.Add(Me.TableLayoutPanel4)
        Me.Tab_Backup.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Backup.Name = "Tab_Backup"
        Me.Tab_Backup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Backup.Size = New System.Drawing.Size(911, 187)
        Me.Tab_Backup.TabIndex = 3
        Me.Tab_Backup.Text = "Backup"
        Me.Tab_Backup.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 252.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label19, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_SendtoEmailAddress, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Dt_EmailSendingTime, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_GmailPassword, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Chk_SendBackupEmail, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_GmailId, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label16, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label17, 0, 3)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 6)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(472, 108)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(132, 13)
        Me.Label19.TabIndex = 5007
        Me.Label19.Text = "Daily email sending time"
        '
        'Txt_SendtoEmailAddress
        '
        Me.Txt_SendtoEmailAddress.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SendtoEmailAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_SendtoEmailAddress.Location = New System.Drawing.Point(223, 81)
        Me.Txt_SendtoEmailAddress.Name = "Txt_SendtoEmailAddress"
        Me.Txt_SendtoEmailAddress.Size = New System.Drawing.Size(151, 23)
        Me.Txt_SendtoEmailAddress.TabIndex = 4
        '
        'Dt_EmailSendingTime
        '
        Me.Dt_EmailSendingTime.CustomFormat = "hh:mm tt"
        Me.Dt_EmailSendingTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_EmailSendingTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_EmailSendingTime.Location = New System.Drawing.Point(223, 3)
        Me.Dt_EmailSendingTime.Name = "Dt_EmailSendingTime"
        Me.Dt_EmailSendingTime.ShowUpDown = True
        Me.Dt_EmailSendingTime.Size = New System.Drawing.Size(71, 22)
        Me.Dt_EmailSendingTime.TabIndex = 1
        '
        'Txt_GmailPassword
        '
        Me.Txt_GmailPassword.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_GmailPassword.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_GmailPassword.Location = New System.Drawing.Point(223, 55)
        Me.Txt_GmailPassword.Name = "Txt_GmailPassword"
        Me.Txt_GmailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.Txt_GmailPassword.Size = New System.Drawing.Size(151, 22)
        Me.Txt_GmailPassword.TabIndex = 3
        '
        'Chk_SendBackupEmail
        '
        Me.Chk_SendBackupEmail.AutoSize = True
        Me.Chk_SendBackupEmail.Checked = True
        Me.Chk_SendBackupEmail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_SendBackupEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_SendBackupEmail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_SendBackupEmail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_SendBackupEmail.Location = New System.Drawing.Point(203, 3)
        Me.Chk_SendBackupEmail.Name = "Chk_SendBackupEmail"
        Me.Chk_SendBackupEmail.Size = New System.Drawing.Size(12, 11)
        Me.Chk_SendBackupEmail.TabIndex = 0
        Me.Chk_SendBackupEmail.UseVisualStyleBackColor = True
        '
        'Txt_GmailId
        '
        Me.Txt_GmailId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GmailId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_GmailId.Location = New System.Drawing.Point(223, 29)
        Me.Txt_GmailId.Name = "Txt_GmailId"
        Me.Txt_GmailId.Size = New System.Drawing.Size(151, 23)
        Me.Txt_GmailId.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(3, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(162, 13)
        Me.Label14.TabIndex = 5004
        Me.Label14.Text = "Send dump file using Gmail Id"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(3, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 5003
        Me.Label16.Text = "Gmail Pwd"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(3, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(152, 13)
        Me.Label17.TabIndex = 5006
        Me.Label17.Text = "Send dump file to email add"
        '
        'Tab_Election
        '
        Me.Tab_Election.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Election.Name = "Tab_Election"
        Me.Tab_Election.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Election.Size = New System.Drawing.Size(911, 187)
        Me.Tab_Election.TabIndex = 4
        Me.Tab_Election.Text = "Election"
        Me.Tab_Election.UseVisualStyleBackColor = True
        '
        'Tab_NewsMIS
        '
        Me.Tab_NewsMIS.Controls.Add(Me.Tlp_Bureau)
        Me.Tab_NewsMIS.Controls.Add(Me.Tlp_Reporter)
        Me.Tab_NewsMIS.Location = New System.Drawing.Point(4, 22)
        Me.Tab_NewsMIS.Name = "Tab_NewsMIS"
        Me.Tab_NewsMIS.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_NewsMIS.Size = New System.Drawing.Size(911, 187)
        Me.Tab_NewsMIS.TabIndex = 5
        Me.Tab_NewsMIS.Text = "News MIS"
        Me.Tab_NewsMIS.UseVisualStyleBackColor = True
        '
        'Tlp_Bureau
        '
        Me.Tlp_Bureau.AutoSize = True
        Me.Tlp_Bureau.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Bureau.ColumnCount = 3
        Me.Tlp_Bureau.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.Tlp_Bureau.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Bureau.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 307.0!))
        Me.Tlp_Bureau.Controls.Add(Me.Chk_Bureau, 1, 0)
        Me.Tlp_Bureau.Controls.Add(Me.Lbl_Bureau, 0, 0)
        Me.Tlp_Bureau.Controls.Add(Me.Cmb_Bureau, 2, 0)
        Me.Tlp_Bureau.Location = New System.Drawing.Point(4, 3)
        Me.Tlp_Bureau.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Bureau.Name = "Tlp_Bureau"
        Me.Tlp_Bureau.RowCount = 1
        Me.Tlp_Bureau.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Bureau.Size = New System.Drawing.Size(406, 30)
        Me.Tlp_Bureau.TabIndex = 18
        '
        'Chk_Bureau
        '
        Me.Chk_Bureau.AutoSize = True
        Me.Chk_Bureau.Checked = True
        Me.Chk_Bureau.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Bureau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Bureau.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Bureau.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Bureau.Location = New System.Drawing.Point(82, 3)
        Me.Chk_Bureau.Name = "Chk_Bureau"
        Me.Chk_Bureau.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Bureau.TabIndex = 20
        Me.Chk_Bureau.UseVisualStyleBackColor = True
        '
        'Lbl_Bureau
        '
        Me.Lbl_Bureau.AutoSize = True
        Me.Lbl_Bureau.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Bureau.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Bureau.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Bureau.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Bureau.Name = "Lbl_Bureau"
        Me.Lbl_Bureau.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_Bureau.TabIndex = 185
        Me.Lbl_Bureau.Text = "Bureau"
        '
        'Cmb_Bureau
        '
        Me.Cmb_Bureau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Bureau.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Cmb_Bureau.FormattingEnabled = True
        Me.Cmb_Bureau.Location = New System.Drawing.Point(102, 3)
        Me.Cmb_Bureau.Name = "Cmb_Bureau"
        Me.Cmb_Bureau.Size = New System.Drawing.Size(244, 23)
        Me.Cmb_Bureau.TabIndex = 5
        '
        'Tlp_Reporter
        '
        Me.Tlp_Reporter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Reporter.ColumnCount = 3
        Me.Tlp_Reporter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.Tlp_Reporter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Reporter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 341.0!))
        Me.Tlp_Reporter.Controls.Add(Me.Chk_Reporter, 1, 0)
        Me.Tlp_Reporter.Controls.Add(Me.Lbl_Reporter, 0, 0)
        Me.Tlp_Reporter.Controls.Add(Me.SlcMultiCombo_Reporter, 2, 0)
        Me.Tlp_Reporter.Location = New System.Drawing.Point(4, 33)
        Me.Tlp_Reporter.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Reporter.Name = "Tlp_Reporter"
        Me.Tlp_Reporter.RowCount = 1
        Me.Tlp_Reporter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Reporter.Size = New System.Drawing.Size(420, 28)
        Me.Tlp_Reporter.TabIndex = 19
        '
        'Chk_Reporter
        '
        Me.Chk_Reporter.AutoSize = True
        Me.Chk_Reporter.Checked = True
        Me.Chk_Reporter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Reporter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Reporter.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Reporter.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Reporter.Location = New System.Drawing.Point(82, 3)
        Me.Chk_Reporter.Name = "Chk_Reporter"
        Me.Chk_Reporter.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Reporter.TabIndex = 20
        Me.Chk_Reporter.UseVisualStyleBackColor = True
        '
        'Lbl_Reporter
        '
        Me.Lbl_Reporter.AutoSize = True
        Me.Lbl_Reporter.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Reporter.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Reporter.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Reporter.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Reporter.Name = "Lbl_Reporter"
        Me.Lbl_Reporter.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_Reporter.TabIndex = 184
        Me.Lbl_Reporter.Text = "Reporter"
        '
        'SlcMultiCombo_Reporter
        '
        Me.SlcMultiCombo_Reporter.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Reporter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Reporter.Location = New System.Drawing.Point(102, 3)
        Me.SlcMultiCombo_Reporter.MyId = ""
        Me.SlcMultiCombo_Reporter.MyText = ""
        Me.SlcMultiCombo_Reporter.Name = "SlcMultiCombo_Reporter"
        Me.SlcMultiCombo_Reporter.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Reporter.TabIndex = 185
        '
        'Tab_FbrPos
        '
        Me.Tab_FbrPos.Controls.Add(Me.TableLayoutPanel6)
        Me.Tab_FbrPos.Location = New System.Drawing.Point(4, 22)
        Me.Tab_FbrPos.Name = "Tab_FbrPos"
        Me.Tab_FbrPos.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_FbrPos.Size = New System.Drawing.Size(911, 187)
        Me.Tab_FbrPos.TabIndex = 7
        Me.Tab_FbrPos.Text = "FBR POS"
        Me.Tab_FbrPos.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 352.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Txt_FBRPOS_CODE, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Txt_FBRPOS_ID, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label26, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label27, 0, 1)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 6)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(472, 62)
        Me.TableLayoutPanel6.TabIndex = 5
        '
        'Txt_FBRPOS_CODE
        '
        Me.Txt_FBRPOS_CODE.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_FBRPOS_CODE.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_FBRPOS_CODE.Location = New System.Drawing.Point(123, 29)
        Me.Txt_FBRPOS_CODE.Name = "Txt_FBRPOS_CODE"
        Me.Txt_FBRPOS_CODE.Size = New System.Drawing.Size(151, 22)
        Me.Txt_FBRPOS_CODE.TabIndex = 3
        '
        'Txt_FBRPOS_ID
        '
        Me.Txt_FBRPOS_ID.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FBRPOS_ID.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_FBRPOS_ID.Location = New System.Drawing.Point(123, 3)
        Me.Txt_FBRPOS_ID.Name = "Txt_FBRPOS_ID"
        Me.Txt_FBRPOS_ID.Size = New System.Drawing.Size(151, 23)
        Me.Txt_FBRPOS_ID.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 13)
        Me.Label26.TabIndex = 5004
        Me.Label26.Text = "FBR POS ID"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(3, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 13)
        Me.Label27.TabIndex = 5003
        Me.Label27.Text = "FBR POS CODE"
        '
        'Tab_HMS
        '
        Me.Tab_HMS.Controls.Add(Me.Tlp_Consultant)
        Me.Tab_HMS.Location = New System.Drawing.Point(4, 22)
        Me.Tab_HMS.Name = "Tab_HMS"
        Me.Tab_HMS.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_HMS.Size = New System.Drawing.Size(911, 187)
        Me.Tab_HMS.TabIndex = 8
        Me.Tab_HMS.Text = "HMS"
        Me.Tab_HMS.UseVisualStyleBackColor = True
        '
        'Tlp_Consultant
        '
        Me.Tlp_Consultant.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Consultant.ColumnCount = 3
        Me.Tlp_Consultant.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.Tlp_Consultant.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Consultant.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 341.0!))
        Me.Tlp_Consultant.Controls.Add(Me.Chk_Consultant, 1, 0)
        Me.Tlp_Consultant.Controls.Add(Me.Lbl_Consultant, 0, 0)
        Me.Tlp_Consultant.Controls.Add(Me.SlcMultiCombo_Consultant, 2, 0)
        Me.Tlp_Consultant.Location = New System.Drawing.Point(6, 7)
        Me.Tlp_Consultant.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Consultant.Name = "Tlp_Consultant"
        Me.Tlp_Consultant.RowCount = 1
        Me.Tlp_Consultant.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Consultant.Size = New System.Drawing.Size(420, 28)
        Me.Tlp_Consultant.TabIndex = 20
        '
        'Chk_Consultant
        '
        Me.Chk_Consultant.AutoSize = True
        Me.Chk_Consultant.Checked = True
        Me.Chk_Consultant.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Consultant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Consultant.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Consultant.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Consultant.Location = New System.Drawing.Point(82, 3)
        Me.Chk_Consultant.Name = "Chk_Consultant"
        Me.Chk_Consultant.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Consultant.TabIndex = 20
        Me.Chk_Consultant.UseVisualStyleBackColor = True
        '
        'Lbl_Consultant
        '
        Me.Lbl_Consultant.AutoSize = True
        Me.Lbl_Consultant.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Consultant.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Consultant.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Consultant.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Consultant.Name = "Lbl_Consultant"
        Me.Lbl_Consultant.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Consultant.TabIndex = 184
        Me.Lbl_Consultant.Text = "Consultant"
        '
        'SlcMultiCombo_Consultant
        '
        Me.SlcMultiCombo_Consultant.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Consultant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Consultant.Location = New System.Drawing.Point(102, 3)
        Me.SlcMultiCombo_Consultant.MyId = ""
        Me.SlcMultiCombo_Consultant.MyText = ""
        Me.SlcMultiCombo_Consultant.Name = "SlcMultiCombo_Consultant"
        Me.SlcMultiCombo_Consultant.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Consultant.TabIndex = 185
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 77)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Cmd_Refresh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tvw_COA)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1180, 642)
        Me.SplitContainer1.SplitterDistance = 251
        Me.SplitContainer1.TabIndex = 13072
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(164, 3)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(66, 31)
        Me.Cmd_Refresh.TabIndex = 118
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tvw_COA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_COA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_COA.Location = New System.Drawing.Point(0, 0)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(251, 642)
        Me.Tvw_COA.TabIndex = 119
        '
        'Frm_UserRights
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1186, 768)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Txt_UserId)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_UserRights"
        Me.Text = "Users and Rights"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grd_RightsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Rights, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteEditD.ResumeLayout(False)
        Me.Tb_AddDeleteEditD.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Credentials.ResumeLayout(False)
        Me.Tab_Credentials.PerformLayout()
        Me.Panel_WorkingHours.ResumeLayout(False)
        Me.Panel_WorkingHours.PerformLayout()
        Me.Panel_DeliveryDays.ResumeLayout(False)
        Me.Panel_DeliveryDays.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.Tab_Misc.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tab_Accounts.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Tab_Inventory.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Tab_Backup.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Tab_NewsMIS.ResumeLayout(False)
        Me.Tab_NewsMIS.PerformLayout()
        Me.Tlp_Bureau.ResumeLayout(False)
        Me.Tlp_Bureau.PerformLayout()
        Me.Tlp_Reporter.ResumeLayout(False)
        Me.Tlp_Reporter.PerformLayout()
        Me.Tab_FbrPos.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.Tab_HMS.ResumeLayout(False)
        Me.Tlp_Consultant.ResumeLayout(False)
        Me.Tlp_Consultant.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
