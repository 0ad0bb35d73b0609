' The layout of Frm_CandidatesEmployees: its code had no InitializeComponent; this plain designer makes the
' controls its code uses, in the layout of the sibling HR screens (caption, fiscal year and
' company, then the Entry, List and Setup tabs).
Partial Class Frm_CandidatesEmployees
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Txt_StandingCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Tlp_DisplayId = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Tlp_EntryDate = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Dt_EntryDate = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_Reg = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_CandidateName = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_CandidateCNIC = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_FatherName = New System.Windows.Forms.TextBox()
        Me.Tlp_Loading_Capacity = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_OldId = New System.Windows.Forms.Label()
        Me.Txt_FatherCNIC = New System.Windows.Forms.TextBox()
        Me.Tlp_Engine_Capacity = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PersonalMobilePhone = New System.Windows.Forms.Label()
        Me.Dt_CandidateDOB = New System.Windows.Forms.DateTimePicker()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Txt_CandidatePlaceOfBirth = New System.Windows.Forms.TextBox()
        Me.Tlp_Cylinders = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmergencyContact = New System.Windows.Forms.Label()
        Me.Txt_CandidateDomicile = New System.Windows.Forms.TextBox()
        Me.Tlp_Make = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmergencyContactRelation = New System.Windows.Forms.Label()
        Me.Txt_CandidateMaritalStatus = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_Qualification = New System.Windows.Forms.TextBox()
        Me.Tlp_Tyres = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_FirstName = New System.Windows.Forms.Label()
        Me.Txt_CandidateAddress = New System.Windows.Forms.TextBox()
        Me.Tlp_Category = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Salutation = New System.Windows.Forms.Label()
        Me.Txt_CandidatePassportNo = New System.Windows.Forms.TextBox()
        Me.Tlp_Chassis = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_SecondName = New System.Windows.Forms.Label()
        Me.Txt_CandidatePassportPlaceOfIssue = New System.Windows.Forms.TextBox()
        Me.Tlp_Engine = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PersonalEmailAddress = New System.Windows.Forms.Label()
        Me.Dt_CandidatePassportDateOfIssue = New System.Windows.Forms.DateTimePicker()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Dt_CandidatePassportDateOfExpiry = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_Model = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NextOfKinName = New System.Windows.Forms.Label()
        Me.Txt_NextOfKinName = New System.Windows.Forms.TextBox()
        Me.Tlp_HorsePower = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NextOfKinCNIC = New System.Windows.Forms.Label()
        Me.Txt_NextOfKinCNIC = New System.Windows.Forms.TextBox()
        Me.Tlp_Reg_Book_Stat = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NextOfKinRelation = New System.Windows.Forms.Label()
        Me.Txt_NextOfKinRelation = New System.Windows.Forms.TextBox()
        Me.Tlp_Registered_In = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NextOfKinAddress = New System.Windows.Forms.Label()
        Me.Txt_NextOfKinAddress = New System.Windows.Forms.TextBox()
        Me.Tlp_BankAccountTitle = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_BankAccountDetails = New System.Windows.Forms.Label()
        Me.Txt_BankAccountTitle = New System.Windows.Forms.TextBox()
        Me.Tlp_BankAccountNumber = New System.Windows.Forms.TableLayoutPanel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Txt_BankAccountNumber = New System.Windows.Forms.TextBox()
        Me.Tlp_BankAccountName = New System.Windows.Forms.TableLayoutPanel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Txt_BankAccountName = New System.Windows.Forms.TextBox()
        Me.Flp_Master = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Agent = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Cmb_Agents = New System.Windows.Forms.ComboBox()
        Me.Rb_DirectPassenger = New System.Windows.Forms.RadioButton()
        Me.Rb_Agent = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Permission = New slcMultiCombo.slcMultiCombo()
        Me.Txt_PermissionDetail = New System.Windows.Forms.Label()
        Me.Tlp_FSCregNo = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_FSCregNo = New System.Windows.Forms.TextBox()
        Me.Tlp_FSCregDate = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Dt_FSCregDate = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_OEPregDate = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Dt_OEPregDate = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_OEPServiceCharges = New System.Windows.Forms.TableLayoutPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_OEPServiceCharges = New System.Windows.Forms.TextBox()
        Me.Tlp_IdNo = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_IdNo = New System.Windows.Forms.Label()
        Me.Txt_IdNo = New System.Windows.Forms.TextBox()
        Me.Tlp_TashiraNo = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_TashiraNo = New System.Windows.Forms.Label()
        Me.Txt_TashiraNo = New System.Windows.Forms.TextBox()
        Me.Tlp_EVisaNo = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EVisaNo = New System.Windows.Forms.Label()
        Me.Txt_EVisaNo = New System.Windows.Forms.TextBox()
        Me.Tlp_TradeAppliedFor = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Cmb_TradeAppliedFor = New System.Windows.Forms.ComboBox()
        Me.Tlp_Embassy = New System.Windows.Forms.TableLayoutPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Cmb_Embassy = New System.Windows.Forms.ComboBox()
        Me.Tlp_Sponsor = New System.Windows.Forms.TableLayoutPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_Sponsor = New System.Windows.Forms.TextBox()
        Me.Tlp_Kafeel = New System.Windows.Forms.TableLayoutPanel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_Kafeel = New System.Windows.Forms.TextBox()
        Me.Tlp_CaseStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Cmb_CaseStatus = New System.Windows.Forms.ComboBox()
        Me.Flp_2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tb_AddAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DownloadAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_AddDeleteDownloadAttachment = New System.Windows.Forms.ToolStrip()
        Me.Grd_Attachment = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txt_CandidateNameFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Txt_CandidateCNICFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Txt_CandidatePassportNoFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Txt_TashiraNoFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Txt_IdNoFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Txt_EVisaNoFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Cmb_TradeAppliedForFind = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Cmb_EmbassyFind = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Txt_SponsorFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt_KafeelFind = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Cmb_CaseStatusFind = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Cmb_AgentsFind = New System.Windows.Forms.ComboBox()
        Me.Rb_DirectPassengerFind = New System.Windows.Forms.RadioButton()
        Me.Rb_AgentFind = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Txt_ChargesFrom = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Txt_ChargesTo = New System.Windows.Forms.TextBox()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Flp_List = New System.Windows.Forms.FlowLayoutPanel()
        Me.Lbl_TotalCandidatesFound = New System.Windows.Forms.ToolStripLabel()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        CType(Me.Grd_Attachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tlp_DisplayId.SuspendLayout()
        Me.Tlp_EntryDate.SuspendLayout()
        Me.Tlp_Reg.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Tlp_Loading_Capacity.SuspendLayout()
        Me.Tlp_Engine_Capacity.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.Tlp_Cylinders.SuspendLayout()
        Me.Tlp_Make.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.Tlp_Tyres.SuspendLayout()
        Me.Tlp_Category.SuspendLayout()
        Me.Tlp_Chassis.SuspendLayout()
        Me.Tlp_Engine.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.Tlp_Model.SuspendLayout()
        Me.Tlp_HorsePower.SuspendLayout()
        Me.Tlp_Reg_Book_Stat.SuspendLayout()
        Me.Tlp_Registered_In.SuspendLayout()
        Me.Tlp_BankAccountTitle.SuspendLayout()
        Me.Tlp_BankAccountNumber.SuspendLayout()
        Me.Tlp_BankAccountName.SuspendLayout()
        Me.Flp_Master.SuspendLayout()
        Me.Tlp_Agent.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.Tlp_FSCregNo.SuspendLayout()
        Me.Tlp_FSCregDate.SuspendLayout()
        Me.Tlp_OEPregDate.SuspendLayout()
        Me.Tlp_OEPServiceCharges.SuspendLayout()
        Me.Tlp_IdNo.SuspendLayout()
        Me.Tlp_TashiraNo.SuspendLayout()
        Me.Tlp_EVisaNo.SuspendLayout()
        Me.Tlp_TradeAppliedFor.SuspendLayout()
        Me.Tlp_Embassy.SuspendLayout()
        Me.Tlp_Sponsor.SuspendLayout()
        Me.Tlp_Kafeel.SuspendLayout()
        Me.Tlp_CaseStatus.SuspendLayout()
        Me.Flp_2.SuspendLayout()
        Me.Tb_AddDeleteDownloadAttachment.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Flp_List.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.Tab_List.SuspendLayout()
        Me.Tab_Setup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1010, 34)
        Me.Lbl_FormCaption.TabIndex = 1
        Me.Lbl_FormCaption.Text = "Candidates"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(2, 2)
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 2
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(66, 41)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Fiscal Year"
        Me.Label4.Name = "Label4"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(373, 41)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Company"
        Me.Label6.Name = "Label6"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(151, 38)
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(216, 28)
        Me.Cmb_FiscalYear.TabIndex = 5
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(458, 38)
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 6
        Me.Cmb_Company.Name = "Cmb_Company"
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Location = New System.Drawing.Point(958, 40)
        Me.Txt_Id.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Id.TabIndex = 7
        Me.Txt_Id.TabStop = False
        Me.Txt_Id.Name = "Txt_Id"
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 70)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1010, 633)
        Me.Tab_Main.TabIndex = 8
        '
        'Tb_Add
        '
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Add.Text = "&Add"
        '
        'Tb_Delete
        '
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Delete.Text = "&Delete"
        '
        'Tb_Edit
        '
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Edit.Text = "&Edit"
        '
        'Tb_Revert
        '
        Me.Tb_Revert.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Revert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Revert.ForeColor = System.Drawing.Color.White
        Me.Tb_Revert.Name = "Tb_Revert"
        Me.Tb_Revert.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Revert.Text = "&Revert"
        Me.Tb_Revert.Visible = False
        '
        'Tb_Save
        '
        Me.Tb_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Save.ForeColor = System.Drawing.Color.White
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Save.Text = "&Save"
        Me.Tb_Save.Visible = False
        '
        'Tb_find
        '
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_find.Text = "F&ind"
        '
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
        '
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Padding = New System.Windows.Forms.Padding(4)
        Me.tb_Close.Text = "&Close"
        '
        'Tb_Main
        '
        Me.Tb_Main.AutoSize = False
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(5, 3)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(990, 39)
        Me.Tb_Main.TabIndex = 9
        '
        'Txt_StandingCount
        '
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Text = "0"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "/"
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Text = "0"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Text = "Standing at: "
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Padding = New System.Windows.Forms.Padding(4)
        Me.Move_First.Text = "Move Firs&t"
        '
        'Move_Previous
        '
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Padding = New System.Windows.Forms.Padding(4)
        Me.Move_Previous.Text = "Move Pre&vious"
        '
        'Tb_Refresh
        '
        Me.Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Refresh.Text = "Refres&h"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Padding = New System.Windows.Forms.Padding(4)
        Me.Move_Next.Text = "Move &Next"
        '
        'Move_Last
        '
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(4)
        Me.Move_Last.Text = "Move &Last"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tb_Navigation.AutoSize = False
        Me.Tb_Navigation.BackColor = System.Drawing.Color.White
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Txt_StandingCount, Me.ToolStripLabel2, Me.Txt_StandingAt, Me.ToolStripLabel6, Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(3, 555)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.ShowItemToolTips = False
        Me.Tb_Navigation.Size = New System.Drawing.Size(990, 33)
        Me.Tb_Navigation.TabIndex = 10
        '
        'Tlp_DisplayId
        '
        Me.Tlp_DisplayId.AutoSize = True
        Me.Tlp_DisplayId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DisplayId.ColumnCount = 2
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DisplayId.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_DisplayId.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_DisplayId.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DisplayId.Name = "Tlp_DisplayId"
        Me.Tlp_DisplayId.RowCount = 1
        Me.Tlp_DisplayId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DisplayId.TabIndex = 11
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Text = "Reg. #"
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(279, 22)
        Me.Txt_DisplayId.TabIndex = 12
        '
        'Tlp_EntryDate
        '
        Me.Tlp_EntryDate.AutoSize = True
        Me.Tlp_EntryDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_EntryDate.ColumnCount = 2
        Me.Tlp_EntryDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_EntryDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_EntryDate.Controls.Add(Me.Label16, 0, 0)
        Me.Tlp_EntryDate.Controls.Add(Me.Dt_EntryDate, 1, 0)
        Me.Tlp_EntryDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_EntryDate.Name = "Tlp_EntryDate"
        Me.Tlp_EntryDate.RowCount = 1
        Me.Tlp_EntryDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_EntryDate.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Entry Date"
        '
        'Dt_EntryDate
        '
        Me.Dt_EntryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_EntryDate.CustomFormat = "dd/MM/yyyy"
        Me.Dt_EntryDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_EntryDate.Location = New System.Drawing.Point(104, 3)
        Me.Dt_EntryDate.Name = "Dt_EntryDate"
        Me.Dt_EntryDate.Size = New System.Drawing.Size(279, 22)
        Me.Dt_EntryDate.TabIndex = 14
        '
        'Tlp_Reg
        '
        Me.Tlp_Reg.AutoSize = True
        Me.Tlp_Reg.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Reg.ColumnCount = 2
        Me.Tlp_Reg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Reg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Reg.Controls.Add(Me.Label2, 0, 0)
        Me.Tlp_Reg.Controls.Add(Me.Txt_CandidateName, 1, 0)
        Me.Tlp_Reg.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Reg.Name = "Tlp_Reg"
        Me.Tlp_Reg.RowCount = 1
        Me.Tlp_Reg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Reg.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Name"
        '
        'Txt_CandidateName
        '
        Me.Txt_CandidateName.MaxLength = 249
        Me.Txt_CandidateName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateName.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidateName.Name = "Txt_CandidateName"
        Me.Txt_CandidateName.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidateName.TabIndex = 16
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_CandidateCNIC, 1, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "CNIC"
        '
        'Txt_CandidateCNIC
        '
        Me.Txt_CandidateCNIC.MaxLength = 249
        Me.Txt_CandidateCNIC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateCNIC.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidateCNIC.Name = "Txt_CandidateCNIC"
        Me.Txt_CandidateCNIC.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidateCNIC.TabIndex = 18
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Txt_FatherName, 1, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel4.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Father Name"
        '
        'Txt_FatherName
        '
        Me.Txt_FatherName.MaxLength = 249
        Me.Txt_FatherName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FatherName.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FatherName.Name = "Txt_FatherName"
        Me.Txt_FatherName.Size = New System.Drawing.Size(279, 22)
        Me.Txt_FatherName.TabIndex = 20
        '
        'Tlp_Loading_Capacity
        '
        Me.Tlp_Loading_Capacity.AutoSize = True
        Me.Tlp_Loading_Capacity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Loading_Capacity.ColumnCount = 2
        Me.Tlp_Loading_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Loading_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Loading_Capacity.Controls.Add(Me.Lbl_OldId, 0, 0)
        Me.Tlp_Loading_Capacity.Controls.Add(Me.Txt_FatherCNIC, 1, 0)
        Me.Tlp_Loading_Capacity.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Loading_Capacity.Name = "Tlp_Loading_Capacity"
        Me.Tlp_Loading_Capacity.RowCount = 1
        Me.Tlp_Loading_Capacity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Loading_Capacity.TabIndex = 21
        '
        'Lbl_OldId
        '
        Me.Lbl_OldId.AutoSize = True
        Me.Lbl_OldId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OldId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OldId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OldId.Name = "Lbl_OldId"
        Me.Lbl_OldId.Text = "Father CNIC"
        '
        'Txt_FatherCNIC
        '
        Me.Txt_FatherCNIC.MaxLength = 249
        Me.Txt_FatherCNIC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FatherCNIC.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FatherCNIC.Name = "Txt_FatherCNIC"
        Me.Txt_FatherCNIC.Size = New System.Drawing.Size(279, 22)
        Me.Txt_FatherCNIC.TabIndex = 22
        '
        'Tlp_Engine_Capacity
        '
        Me.Tlp_Engine_Capacity.AutoSize = True
        Me.Tlp_Engine_Capacity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Engine_Capacity.ColumnCount = 2
        Me.Tlp_Engine_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Engine_Capacity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Engine_Capacity.Controls.Add(Me.Lbl_PersonalMobilePhone, 0, 0)
        Me.Tlp_Engine_Capacity.Controls.Add(Me.Dt_CandidateDOB, 1, 0)
        Me.Tlp_Engine_Capacity.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Engine_Capacity.Name = "Tlp_Engine_Capacity"
        Me.Tlp_Engine_Capacity.RowCount = 1
        Me.Tlp_Engine_Capacity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Engine_Capacity.TabIndex = 23
        '
        'Lbl_PersonalMobilePhone
        '
        Me.Lbl_PersonalMobilePhone.AutoSize = True
        Me.Lbl_PersonalMobilePhone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PersonalMobilePhone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PersonalMobilePhone.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PersonalMobilePhone.Name = "Lbl_PersonalMobilePhone"
        Me.Lbl_PersonalMobilePhone.Text = "Date of Birth"
        '
        'Dt_CandidateDOB
        '
        Me.Dt_CandidateDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CandidateDOB.CustomFormat = "dd/MM/yyyy"
        Me.Dt_CandidateDOB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_CandidateDOB.Location = New System.Drawing.Point(104, 3)
        Me.Dt_CandidateDOB.Name = "Dt_CandidateDOB"
        Me.Dt_CandidateDOB.Size = New System.Drawing.Size(279, 22)
        Me.Dt_CandidateDOB.TabIndex = 24
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.AutoSize = True
        Me.TableLayoutPanel22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.ColumnCount = 2
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.Label40, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Txt_CandidatePlaceOfBirth, 1, 0)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel22.TabIndex = 25
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Location = New System.Drawing.Point(3, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Place of Birth"
        '
        'Txt_CandidatePlaceOfBirth
        '
        Me.Txt_CandidatePlaceOfBirth.MaxLength = 249
        Me.Txt_CandidatePlaceOfBirth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidatePlaceOfBirth.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidatePlaceOfBirth.Name = "Txt_CandidatePlaceOfBirth"
        Me.Txt_CandidatePlaceOfBirth.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidatePlaceOfBirth.TabIndex = 26
        '
        'Tlp_Cylinders
        '
        Me.Tlp_Cylinders.AutoSize = True
        Me.Tlp_Cylinders.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Cylinders.ColumnCount = 2
        Me.Tlp_Cylinders.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Cylinders.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Cylinders.Controls.Add(Me.Lbl_EmergencyContact, 0, 0)
        Me.Tlp_Cylinders.Controls.Add(Me.Txt_CandidateDomicile, 1, 0)
        Me.Tlp_Cylinders.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Cylinders.Name = "Tlp_Cylinders"
        Me.Tlp_Cylinders.RowCount = 1
        Me.Tlp_Cylinders.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Cylinders.TabIndex = 27
        '
        'Lbl_EmergencyContact
        '
        Me.Lbl_EmergencyContact.AutoSize = True
        Me.Lbl_EmergencyContact.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmergencyContact.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmergencyContact.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmergencyContact.Name = "Lbl_EmergencyContact"
        Me.Lbl_EmergencyContact.Text = "Domicile"
        '
        'Txt_CandidateDomicile
        '
        Me.Txt_CandidateDomicile.MaxLength = 249
        Me.Txt_CandidateDomicile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateDomicile.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidateDomicile.Name = "Txt_CandidateDomicile"
        Me.Txt_CandidateDomicile.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidateDomicile.TabIndex = 28
        '
        'Tlp_Make
        '
        Me.Tlp_Make.AutoSize = True
        Me.Tlp_Make.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Make.ColumnCount = 2
        Me.Tlp_Make.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Make.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Make.Controls.Add(Me.Lbl_EmergencyContactRelation, 0, 0)
        Me.Tlp_Make.Controls.Add(Me.Txt_CandidateMaritalStatus, 1, 0)
        Me.Tlp_Make.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Make.Name = "Tlp_Make"
        Me.Tlp_Make.RowCount = 1
        Me.Tlp_Make.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Make.TabIndex = 29
        '
        'Lbl_EmergencyContactRelation
        '
        Me.Lbl_EmergencyContactRelation.AutoSize = True
        Me.Lbl_EmergencyContactRelation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmergencyContactRelation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmergencyContactRelation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmergencyContactRelation.Name = "Lbl_EmergencyContactRelation"
        Me.Lbl_EmergencyContactRelation.Text = "Marital Status"
        '
        'Txt_CandidateMaritalStatus
        '
        Me.Txt_CandidateMaritalStatus.MaxLength = 249
        Me.Txt_CandidateMaritalStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateMaritalStatus.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidateMaritalStatus.Name = "Txt_CandidateMaritalStatus"
        Me.Txt_CandidateMaritalStatus.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidateMaritalStatus.TabIndex = 30
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Txt_Qualification, 1, 0)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel7.TabIndex = 31
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Qualification"
        '
        'Txt_Qualification
        '
        Me.Txt_Qualification.MaxLength = 249
        Me.Txt_Qualification.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Qualification.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Qualification.Name = "Txt_Qualification"
        Me.Txt_Qualification.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Qualification.TabIndex = 32
        '
        'Tlp_Tyres
        '
        Me.Tlp_Tyres.AutoSize = True
        Me.Tlp_Tyres.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Tyres.ColumnCount = 2
        Me.Tlp_Tyres.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Tyres.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Tyres.Controls.Add(Me.Lbl_FirstName, 0, 0)
        Me.Tlp_Tyres.Controls.Add(Me.Txt_CandidateAddress, 1, 0)
        Me.Tlp_Tyres.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Tyres.Name = "Tlp_Tyres"
        Me.Tlp_Tyres.RowCount = 1
        Me.Tlp_Tyres.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.Tlp_Tyres.TabIndex = 33
        '
        'Lbl_FirstName
        '
        Me.Lbl_FirstName.AutoSize = True
        Me.Lbl_FirstName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FirstName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FirstName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_FirstName.Name = "Lbl_FirstName"
        Me.Lbl_FirstName.Text = "Address"
        '
        'Txt_CandidateAddress
        '
        Me.Txt_CandidateAddress.Multiline = True
        Me.Txt_CandidateAddress.MaxLength = 249
        Me.Txt_CandidateAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateAddress.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidateAddress.Name = "Txt_CandidateAddress"
        Me.Txt_CandidateAddress.Size = New System.Drawing.Size(279, 48)
        Me.Txt_CandidateAddress.TabIndex = 34
        '
        'Tlp_Category
        '
        Me.Tlp_Category.AutoSize = True
        Me.Tlp_Category.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Category.ColumnCount = 2
        Me.Tlp_Category.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Category.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Category.Controls.Add(Me.Lbl_Salutation, 0, 0)
        Me.Tlp_Category.Controls.Add(Me.Txt_CandidatePassportNo, 1, 0)
        Me.Tlp_Category.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Category.Name = "Tlp_Category"
        Me.Tlp_Category.RowCount = 1
        Me.Tlp_Category.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Category.TabIndex = 35
        '
        'Lbl_Salutation
        '
        Me.Lbl_Salutation.AutoSize = True
        Me.Lbl_Salutation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Salutation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Salutation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Salutation.Name = "Lbl_Salutation"
        Me.Lbl_Salutation.Text = "Passport No."
        '
        'Txt_CandidatePassportNo
        '
        Me.Txt_CandidatePassportNo.MaxLength = 249
        Me.Txt_CandidatePassportNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidatePassportNo.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidatePassportNo.Name = "Txt_CandidatePassportNo"
        Me.Txt_CandidatePassportNo.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidatePassportNo.TabIndex = 36
        '
        'Tlp_Chassis
        '
        Me.Tlp_Chassis.AutoSize = True
        Me.Tlp_Chassis.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Chassis.ColumnCount = 2
        Me.Tlp_Chassis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Chassis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Chassis.Controls.Add(Me.Lbl_SecondName, 0, 0)
        Me.Tlp_Chassis.Controls.Add(Me.Txt_CandidatePassportPlaceOfIssue, 1, 0)
        Me.Tlp_Chassis.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Chassis.Name = "Tlp_Chassis"
        Me.Tlp_Chassis.RowCount = 1
        Me.Tlp_Chassis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Chassis.TabIndex = 37
        '
        'Lbl_SecondName
        '
        Me.Lbl_SecondName.AutoSize = True
        Me.Lbl_SecondName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SecondName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SecondName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SecondName.Name = "Lbl_SecondName"
        Me.Lbl_SecondName.Text = "Place of Issue"
        '
        'Txt_CandidatePassportPlaceOfIssue
        '
        Me.Txt_CandidatePassportPlaceOfIssue.MaxLength = 249
        Me.Txt_CandidatePassportPlaceOfIssue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidatePassportPlaceOfIssue.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidatePassportPlaceOfIssue.Name = "Txt_CandidatePassportPlaceOfIssue"
        Me.Txt_CandidatePassportPlaceOfIssue.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidatePassportPlaceOfIssue.TabIndex = 38
        '
        'Tlp_Engine
        '
        Me.Tlp_Engine.AutoSize = True
        Me.Tlp_Engine.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Engine.ColumnCount = 2
        Me.Tlp_Engine.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Engine.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Engine.Controls.Add(Me.Lbl_PersonalEmailAddress, 0, 0)
        Me.Tlp_Engine.Controls.Add(Me.Dt_CandidatePassportDateOfIssue, 1, 0)
        Me.Tlp_Engine.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Engine.Name = "Tlp_Engine"
        Me.Tlp_Engine.RowCount = 1
        Me.Tlp_Engine.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Engine.TabIndex = 39
        '
        'Lbl_PersonalEmailAddress
        '
        Me.Lbl_PersonalEmailAddress.AutoSize = True
        Me.Lbl_PersonalEmailAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PersonalEmailAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PersonalEmailAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PersonalEmailAddress.Name = "Lbl_PersonalEmailAddress"
        Me.Lbl_PersonalEmailAddress.Text = "Date of Issue"
        '
        'Dt_CandidatePassportDateOfIssue
        '
        Me.Dt_CandidatePassportDateOfIssue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CandidatePassportDateOfIssue.CustomFormat = "dd/MM/yyyy"
        Me.Dt_CandidatePassportDateOfIssue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_CandidatePassportDateOfIssue.Location = New System.Drawing.Point(104, 3)
        Me.Dt_CandidatePassportDateOfIssue.Name = "Dt_CandidatePassportDateOfIssue"
        Me.Dt_CandidatePassportDateOfIssue.Size = New System.Drawing.Size(279, 22)
        Me.Dt_CandidatePassportDateOfIssue.TabIndex = 40
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.AutoSize = True
        Me.TableLayoutPanel23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel23.ColumnCount = 2
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.Label41, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.Dt_CandidatePassportDateOfExpiry, 1, 0)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel23.TabIndex = 41
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Location = New System.Drawing.Point(3, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Date of Expiry"
        '
        'Dt_CandidatePassportDateOfExpiry
        '
        Me.Dt_CandidatePassportDateOfExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CandidatePassportDateOfExpiry.CustomFormat = "dd/MM/yyyy"
        Me.Dt_CandidatePassportDateOfExpiry.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_CandidatePassportDateOfExpiry.Location = New System.Drawing.Point(104, 3)
        Me.Dt_CandidatePassportDateOfExpiry.Name = "Dt_CandidatePassportDateOfExpiry"
        Me.Dt_CandidatePassportDateOfExpiry.Size = New System.Drawing.Size(279, 22)
        Me.Dt_CandidatePassportDateOfExpiry.TabIndex = 42
        '
        'Tlp_Model
        '
        Me.Tlp_Model.AutoSize = True
        Me.Tlp_Model.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Model.ColumnCount = 2
        Me.Tlp_Model.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Model.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Model.Controls.Add(Me.Lbl_NextOfKinName, 0, 0)
        Me.Tlp_Model.Controls.Add(Me.Txt_NextOfKinName, 1, 0)
        Me.Tlp_Model.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Model.Name = "Tlp_Model"
        Me.Tlp_Model.RowCount = 1
        Me.Tlp_Model.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Model.TabIndex = 43
        '
        'Lbl_NextOfKinName
        '
        Me.Lbl_NextOfKinName.AutoSize = True
        Me.Lbl_NextOfKinName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NextOfKinName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NextOfKinName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NextOfKinName.Name = "Lbl_NextOfKinName"
        Me.Lbl_NextOfKinName.Text = "Next of Kin"
        '
        'Txt_NextOfKinName
        '
        Me.Txt_NextOfKinName.MaxLength = 249
        Me.Txt_NextOfKinName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NextOfKinName.Location = New System.Drawing.Point(104, 3)
        Me.Txt_NextOfKinName.Name = "Txt_NextOfKinName"
        Me.Txt_NextOfKinName.Size = New System.Drawing.Size(279, 22)
        Me.Txt_NextOfKinName.TabIndex = 44
        '
        'Tlp_HorsePower
        '
        Me.Tlp_HorsePower.AutoSize = True
        Me.Tlp_HorsePower.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_HorsePower.ColumnCount = 2
        Me.Tlp_HorsePower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_HorsePower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_HorsePower.Controls.Add(Me.Lbl_NextOfKinCNIC, 0, 0)
        Me.Tlp_HorsePower.Controls.Add(Me.Txt_NextOfKinCNIC, 1, 0)
        Me.Tlp_HorsePower.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_HorsePower.Name = "Tlp_HorsePower"
        Me.Tlp_HorsePower.RowCount = 1
        Me.Tlp_HorsePower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HorsePower.TabIndex = 45
        '
        'Lbl_NextOfKinCNIC
        '
        Me.Lbl_NextOfKinCNIC.AutoSize = True
        Me.Lbl_NextOfKinCNIC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NextOfKinCNIC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NextOfKinCNIC.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NextOfKinCNIC.Name = "Lbl_NextOfKinCNIC"
        Me.Lbl_NextOfKinCNIC.Text = "Next of Kin CNIC"
        '
        'Txt_NextOfKinCNIC
        '
        Me.Txt_NextOfKinCNIC.MaxLength = 249
        Me.Txt_NextOfKinCNIC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NextOfKinCNIC.Location = New System.Drawing.Point(104, 3)
        Me.Txt_NextOfKinCNIC.Name = "Txt_NextOfKinCNIC"
        Me.Txt_NextOfKinCNIC.Size = New System.Drawing.Size(279, 22)
        Me.Txt_NextOfKinCNIC.TabIndex = 46
        '
        'Tlp_Reg_Book_Stat
        '
        Me.Tlp_Reg_Book_Stat.AutoSize = True
        Me.Tlp_Reg_Book_Stat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Reg_Book_Stat.ColumnCount = 2
        Me.Tlp_Reg_Book_Stat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Reg_Book_Stat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Reg_Book_Stat.Controls.Add(Me.Lbl_NextOfKinRelation, 0, 0)
        Me.Tlp_Reg_Book_Stat.Controls.Add(Me.Txt_NextOfKinRelation, 1, 0)
        Me.Tlp_Reg_Book_Stat.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Reg_Book_Stat.Name = "Tlp_Reg_Book_Stat"
        Me.Tlp_Reg_Book_Stat.RowCount = 1
        Me.Tlp_Reg_Book_Stat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Reg_Book_Stat.TabIndex = 47
        '
        'Lbl_NextOfKinRelation
        '
        Me.Lbl_NextOfKinRelation.AutoSize = True
        Me.Lbl_NextOfKinRelation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NextOfKinRelation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NextOfKinRelation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NextOfKinRelation.Name = "Lbl_NextOfKinRelation"
        Me.Lbl_NextOfKinRelation.Text = "Relation"
        '
        'Txt_NextOfKinRelation
        '
        Me.Txt_NextOfKinRelation.MaxLength = 249
        Me.Txt_NextOfKinRelation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NextOfKinRelation.Location = New System.Drawing.Point(104, 3)
        Me.Txt_NextOfKinRelation.Name = "Txt_NextOfKinRelation"
        Me.Txt_NextOfKinRelation.Size = New System.Drawing.Size(279, 22)
        Me.Txt_NextOfKinRelation.TabIndex = 48
        '
        'Tlp_Registered_In
        '
        Me.Tlp_Registered_In.AutoSize = True
        Me.Tlp_Registered_In.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Registered_In.ColumnCount = 2
        Me.Tlp_Registered_In.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Registered_In.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Registered_In.Controls.Add(Me.Lbl_NextOfKinAddress, 0, 0)
        Me.Tlp_Registered_In.Controls.Add(Me.Txt_NextOfKinAddress, 1, 0)
        Me.Tlp_Registered_In.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Registered_In.Name = "Tlp_Registered_In"
        Me.Tlp_Registered_In.RowCount = 1
        Me.Tlp_Registered_In.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.Tlp_Registered_In.TabIndex = 49
        '
        'Lbl_NextOfKinAddress
        '
        Me.Lbl_NextOfKinAddress.AutoSize = True
        Me.Lbl_NextOfKinAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NextOfKinAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NextOfKinAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NextOfKinAddress.Name = "Lbl_NextOfKinAddress"
        Me.Lbl_NextOfKinAddress.Text = "Next of Kin Address"
        '
        'Txt_NextOfKinAddress
        '
        Me.Txt_NextOfKinAddress.Multiline = True
        Me.Txt_NextOfKinAddress.MaxLength = 249
        Me.Txt_NextOfKinAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NextOfKinAddress.Location = New System.Drawing.Point(104, 3)
        Me.Txt_NextOfKinAddress.Name = "Txt_NextOfKinAddress"
        Me.Txt_NextOfKinAddress.Size = New System.Drawing.Size(279, 48)
        Me.Txt_NextOfKinAddress.TabIndex = 50
        '
        'Tlp_BankAccountTitle
        '
        Me.Tlp_BankAccountTitle.AutoSize = True
        Me.Tlp_BankAccountTitle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BankAccountTitle.ColumnCount = 2
        Me.Tlp_BankAccountTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_BankAccountTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_BankAccountTitle.Controls.Add(Me.Lbl_BankAccountDetails, 0, 0)
        Me.Tlp_BankAccountTitle.Controls.Add(Me.Txt_BankAccountTitle, 1, 0)
        Me.Tlp_BankAccountTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BankAccountTitle.Name = "Tlp_BankAccountTitle"
        Me.Tlp_BankAccountTitle.RowCount = 1
        Me.Tlp_BankAccountTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_BankAccountTitle.TabIndex = 51
        '
        'Lbl_BankAccountDetails
        '
        Me.Lbl_BankAccountDetails.AutoSize = True
        Me.Lbl_BankAccountDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BankAccountDetails.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BankAccountDetails.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_BankAccountDetails.Name = "Lbl_BankAccountDetails"
        Me.Lbl_BankAccountDetails.Text = "Bank A/c Title"
        '
        'Txt_BankAccountTitle
        '
        Me.Txt_BankAccountTitle.MaxLength = 249
        Me.Txt_BankAccountTitle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BankAccountTitle.Location = New System.Drawing.Point(104, 3)
        Me.Txt_BankAccountTitle.Name = "Txt_BankAccountTitle"
        Me.Txt_BankAccountTitle.Size = New System.Drawing.Size(279, 22)
        Me.Txt_BankAccountTitle.TabIndex = 52
        '
        'Tlp_BankAccountNumber
        '
        Me.Tlp_BankAccountNumber.AutoSize = True
        Me.Tlp_BankAccountNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BankAccountNumber.ColumnCount = 2
        Me.Tlp_BankAccountNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_BankAccountNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_BankAccountNumber.Controls.Add(Me.Label35, 0, 0)
        Me.Tlp_BankAccountNumber.Controls.Add(Me.Txt_BankAccountNumber, 1, 0)
        Me.Tlp_BankAccountNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BankAccountNumber.Name = "Tlp_BankAccountNumber"
        Me.Tlp_BankAccountNumber.RowCount = 1
        Me.Tlp_BankAccountNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_BankAccountNumber.TabIndex = 53
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(3, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Bank A/c No."
        '
        'Txt_BankAccountNumber
        '
        Me.Txt_BankAccountNumber.MaxLength = 249
        Me.Txt_BankAccountNumber.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BankAccountNumber.Location = New System.Drawing.Point(104, 3)
        Me.Txt_BankAccountNumber.Name = "Txt_BankAccountNumber"
        Me.Txt_BankAccountNumber.Size = New System.Drawing.Size(279, 22)
        Me.Txt_BankAccountNumber.TabIndex = 54
        '
        'Tlp_BankAccountName
        '
        Me.Tlp_BankAccountName.AutoSize = True
        Me.Tlp_BankAccountName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BankAccountName.ColumnCount = 2
        Me.Tlp_BankAccountName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_BankAccountName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_BankAccountName.Controls.Add(Me.Label36, 0, 0)
        Me.Tlp_BankAccountName.Controls.Add(Me.Txt_BankAccountName, 1, 0)
        Me.Tlp_BankAccountName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BankAccountName.Name = "Tlp_BankAccountName"
        Me.Tlp_BankAccountName.RowCount = 1
        Me.Tlp_BankAccountName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_BankAccountName.TabIndex = 55
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label36.Location = New System.Drawing.Point(3, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Bank Name"
        '
        'Txt_BankAccountName
        '
        Me.Txt_BankAccountName.MaxLength = 249
        Me.Txt_BankAccountName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BankAccountName.Location = New System.Drawing.Point(104, 3)
        Me.Txt_BankAccountName.Name = "Txt_BankAccountName"
        Me.Txt_BankAccountName.Size = New System.Drawing.Size(279, 22)
        Me.Txt_BankAccountName.TabIndex = 56
        '
        'Flp_Master
        '
        Me.Flp_Master.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_Master.AutoScroll = True
        Me.Flp_Master.Controls.Add(Me.Tlp_DisplayId)
        Me.Flp_Master.Controls.Add(Me.Tlp_EntryDate)
        Me.Flp_Master.Controls.Add(Me.Tlp_Reg)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel1)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel4)
        Me.Flp_Master.Controls.Add(Me.Tlp_Loading_Capacity)
        Me.Flp_Master.Controls.Add(Me.Tlp_Engine_Capacity)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel22)
        Me.Flp_Master.Controls.Add(Me.Tlp_Cylinders)
        Me.Flp_Master.Controls.Add(Me.Tlp_Make)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel7)
        Me.Flp_Master.Controls.Add(Me.Tlp_Tyres)
        Me.Flp_Master.Controls.Add(Me.Tlp_Category)
        Me.Flp_Master.Controls.Add(Me.Tlp_Chassis)
        Me.Flp_Master.Controls.Add(Me.Tlp_Engine)
        Me.Flp_Master.Controls.Add(Me.TableLayoutPanel23)
        Me.Flp_Master.Controls.Add(Me.Tlp_Model)
        Me.Flp_Master.Controls.Add(Me.Tlp_HorsePower)
        Me.Flp_Master.Controls.Add(Me.Tlp_Reg_Book_Stat)
        Me.Flp_Master.Controls.Add(Me.Tlp_Registered_In)
        Me.Flp_Master.Controls.Add(Me.Tlp_BankAccountTitle)
        Me.Flp_Master.Controls.Add(Me.Tlp_BankAccountNumber)
        Me.Flp_Master.Controls.Add(Me.Tlp_BankAccountName)
        Me.Flp_Master.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_Master.Location = New System.Drawing.Point(3, 3)
        Me.Flp_Master.Name = "Flp_Master"
        Me.Flp_Master.Size = New System.Drawing.Size(780, 460)
        Me.Flp_Master.TabIndex = 57
        Me.Flp_Master.WrapContents = True
        '
        'Tlp_Agent
        '
        Me.Tlp_Agent.AutoSize = True
        Me.Tlp_Agent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Agent.ColumnCount = 4
        Me.Tlp_Agent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Agent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Agent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_Agent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_Agent.Controls.Add(Me.Label11, 0, 0)
        Me.Tlp_Agent.Controls.Add(Me.Cmb_Agents, 1, 0)
        Me.Tlp_Agent.Controls.Add(Me.Rb_DirectPassenger, 2, 0)
        Me.Tlp_Agent.Controls.Add(Me.Rb_Agent, 3, 0)
        Me.Tlp_Agent.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Agent.Name = "Tlp_Agent"
        Me.Tlp_Agent.RowCount = 1
        Me.Tlp_Agent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Agent.TabIndex = 58
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Agent"
        '
        'Cmb_Agents
        '
        Me.Cmb_Agents.FormattingEnabled = True
        Me.Cmb_Agents.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Agents.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Agents.Name = "Cmb_Agents"
        Me.Cmb_Agents.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Agents.TabIndex = 59
        '
        'Rb_DirectPassenger
        '
        Me.Rb_DirectPassenger.AutoSize = True
        Me.Rb_DirectPassenger.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_DirectPassenger.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_DirectPassenger.Name = "Rb_DirectPassenger"
        Me.Rb_DirectPassenger.TabIndex = 60
        Me.Rb_DirectPassenger.Text = "Direct Passenger"
        Me.Rb_DirectPassenger.UseVisualStyleBackColor = True
        '
        'Rb_Agent
        '
        Me.Rb_Agent.AutoSize = True
        Me.Rb_Agent.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_Agent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_Agent.Name = "Rb_Agent"
        Me.Rb_Agent.TabIndex = 61
        Me.Rb_Agent.Text = "Agent"
        Me.Rb_Agent.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel8.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.SlcMultiCombo_Permission, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Txt_PermissionDetail, 2, 0)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel8.TabIndex = 62
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Permission"
        '
        'SlcMultiCombo_Permission
        '
        Me.SlcMultiCombo_Permission.MyId = ""
        Me.SlcMultiCombo_Permission.MyText = ""
        Me.SlcMultiCombo_Permission.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Permission.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_Permission.Name = "SlcMultiCombo_Permission"
        Me.SlcMultiCombo_Permission.Size = New System.Drawing.Size(279, 22)
        Me.SlcMultiCombo_Permission.TabIndex = 63
        '
        'Txt_PermissionDetail
        '
        Me.Txt_PermissionDetail.AutoSize = True
        Me.Txt_PermissionDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PermissionDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_PermissionDetail.Name = "Txt_PermissionDetail"
        Me.Txt_PermissionDetail.TabIndex = 64
        Me.Txt_PermissionDetail.Text = ""
        '
        'Tlp_FSCregNo
        '
        Me.Tlp_FSCregNo.AutoSize = True
        Me.Tlp_FSCregNo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FSCregNo.ColumnCount = 2
        Me.Tlp_FSCregNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FSCregNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FSCregNo.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_FSCregNo.Controls.Add(Me.Txt_FSCregNo, 1, 0)
        Me.Tlp_FSCregNo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FSCregNo.Name = "Tlp_FSCregNo"
        Me.Tlp_FSCregNo.RowCount = 1
        Me.Tlp_FSCregNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_FSCregNo.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "FSC Reg. No."
        '
        'Txt_FSCregNo
        '
        Me.Txt_FSCregNo.MaxLength = 249
        Me.Txt_FSCregNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FSCregNo.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FSCregNo.Name = "Txt_FSCregNo"
        Me.Txt_FSCregNo.Size = New System.Drawing.Size(279, 22)
        Me.Txt_FSCregNo.TabIndex = 66
        '
        'Tlp_FSCregDate
        '
        Me.Tlp_FSCregDate.AutoSize = True
        Me.Tlp_FSCregDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FSCregDate.ColumnCount = 2
        Me.Tlp_FSCregDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FSCregDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FSCregDate.Controls.Add(Me.Label9, 0, 0)
        Me.Tlp_FSCregDate.Controls.Add(Me.Dt_FSCregDate, 1, 0)
        Me.Tlp_FSCregDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FSCregDate.Name = "Tlp_FSCregDate"
        Me.Tlp_FSCregDate.RowCount = 1
        Me.Tlp_FSCregDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_FSCregDate.TabIndex = 67
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "FSC Reg. Date"
        '
        'Dt_FSCregDate
        '
        Me.Dt_FSCregDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_FSCregDate.CustomFormat = "dd/MM/yyyy"
        Me.Dt_FSCregDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_FSCregDate.Location = New System.Drawing.Point(104, 3)
        Me.Dt_FSCregDate.Name = "Dt_FSCregDate"
        Me.Dt_FSCregDate.Size = New System.Drawing.Size(279, 22)
        Me.Dt_FSCregDate.TabIndex = 68
        '
        'Tlp_OEPregDate
        '
        Me.Tlp_OEPregDate.AutoSize = True
        Me.Tlp_OEPregDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OEPregDate.ColumnCount = 2
        Me.Tlp_OEPregDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OEPregDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OEPregDate.Controls.Add(Me.Label14, 0, 0)
        Me.Tlp_OEPregDate.Controls.Add(Me.Dt_OEPregDate, 1, 0)
        Me.Tlp_OEPregDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OEPregDate.Name = "Tlp_OEPregDate"
        Me.Tlp_OEPregDate.RowCount = 1
        Me.Tlp_OEPregDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OEPregDate.TabIndex = 69
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "OEP Reg. Date"
        '
        'Dt_OEPregDate
        '
        Me.Dt_OEPregDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_OEPregDate.CustomFormat = "dd/MM/yyyy"
        Me.Dt_OEPregDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_OEPregDate.Location = New System.Drawing.Point(104, 3)
        Me.Dt_OEPregDate.Name = "Dt_OEPregDate"
        Me.Dt_OEPregDate.Size = New System.Drawing.Size(279, 22)
        Me.Dt_OEPregDate.TabIndex = 70
        '
        'Tlp_OEPServiceCharges
        '
        Me.Tlp_OEPServiceCharges.AutoSize = True
        Me.Tlp_OEPServiceCharges.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OEPServiceCharges.ColumnCount = 2
        Me.Tlp_OEPServiceCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OEPServiceCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OEPServiceCharges.Controls.Add(Me.Label13, 0, 0)
        Me.Tlp_OEPServiceCharges.Controls.Add(Me.Txt_OEPServiceCharges, 1, 0)
        Me.Tlp_OEPServiceCharges.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OEPServiceCharges.Name = "Tlp_OEPServiceCharges"
        Me.Tlp_OEPServiceCharges.RowCount = 1
        Me.Tlp_OEPServiceCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OEPServiceCharges.TabIndex = 71
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Service Charges"
        '
        'Txt_OEPServiceCharges
        '
        Me.Txt_OEPServiceCharges.MaxLength = 249
        Me.Txt_OEPServiceCharges.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OEPServiceCharges.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OEPServiceCharges.Name = "Txt_OEPServiceCharges"
        Me.Txt_OEPServiceCharges.Size = New System.Drawing.Size(279, 22)
        Me.Txt_OEPServiceCharges.TabIndex = 72
        '
        'Tlp_IdNo
        '
        Me.Tlp_IdNo.AutoSize = True
        Me.Tlp_IdNo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_IdNo.ColumnCount = 2
        Me.Tlp_IdNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_IdNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_IdNo.Controls.Add(Me.Lbl_IdNo, 0, 0)
        Me.Tlp_IdNo.Controls.Add(Me.Txt_IdNo, 1, 0)
        Me.Tlp_IdNo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_IdNo.Name = "Tlp_IdNo"
        Me.Tlp_IdNo.RowCount = 1
        Me.Tlp_IdNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_IdNo.TabIndex = 73
        '
        'Lbl_IdNo
        '
        Me.Lbl_IdNo.AutoSize = True
        Me.Lbl_IdNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_IdNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_IdNo.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_IdNo.Name = "Lbl_IdNo"
        Me.Lbl_IdNo.Text = "Id No."
        '
        'Txt_IdNo
        '
        Me.Txt_IdNo.MaxLength = 249
        Me.Txt_IdNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_IdNo.Location = New System.Drawing.Point(104, 3)
        Me.Txt_IdNo.Name = "Txt_IdNo"
        Me.Txt_IdNo.Size = New System.Drawing.Size(279, 22)
        Me.Txt_IdNo.TabIndex = 74
        '
        'Tlp_TashiraNo
        '
        Me.Tlp_TashiraNo.AutoSize = True
        Me.Tlp_TashiraNo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TashiraNo.ColumnCount = 2
        Me.Tlp_TashiraNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_TashiraNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_TashiraNo.Controls.Add(Me.Lbl_TashiraNo, 0, 0)
        Me.Tlp_TashiraNo.Controls.Add(Me.Txt_TashiraNo, 1, 0)
        Me.Tlp_TashiraNo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TashiraNo.Name = "Tlp_TashiraNo"
        Me.Tlp_TashiraNo.RowCount = 1
        Me.Tlp_TashiraNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_TashiraNo.TabIndex = 75
        '
        'Lbl_TashiraNo
        '
        Me.Lbl_TashiraNo.AutoSize = True
        Me.Lbl_TashiraNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TashiraNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TashiraNo.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TashiraNo.Name = "Lbl_TashiraNo"
        Me.Lbl_TashiraNo.Text = "Tashira No."
        '
        'Txt_TashiraNo
        '
        Me.Txt_TashiraNo.MaxLength = 249
        Me.Txt_TashiraNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TashiraNo.Location = New System.Drawing.Point(104, 3)
        Me.Txt_TashiraNo.Name = "Txt_TashiraNo"
        Me.Txt_TashiraNo.Size = New System.Drawing.Size(279, 22)
        Me.Txt_TashiraNo.TabIndex = 76
        '
        'Tlp_EVisaNo
        '
        Me.Tlp_EVisaNo.AutoSize = True
        Me.Tlp_EVisaNo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_EVisaNo.ColumnCount = 2
        Me.Tlp_EVisaNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_EVisaNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_EVisaNo.Controls.Add(Me.Lbl_EVisaNo, 0, 0)
        Me.Tlp_EVisaNo.Controls.Add(Me.Txt_EVisaNo, 1, 0)
        Me.Tlp_EVisaNo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_EVisaNo.Name = "Tlp_EVisaNo"
        Me.Tlp_EVisaNo.RowCount = 1
        Me.Tlp_EVisaNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_EVisaNo.TabIndex = 77
        '
        'Lbl_EVisaNo
        '
        Me.Lbl_EVisaNo.AutoSize = True
        Me.Lbl_EVisaNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EVisaNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EVisaNo.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EVisaNo.Name = "Lbl_EVisaNo"
        Me.Lbl_EVisaNo.Text = "E-Visa No."
        '
        'Txt_EVisaNo
        '
        Me.Txt_EVisaNo.MaxLength = 249
        Me.Txt_EVisaNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EVisaNo.Location = New System.Drawing.Point(104, 3)
        Me.Txt_EVisaNo.Name = "Txt_EVisaNo"
        Me.Txt_EVisaNo.Size = New System.Drawing.Size(279, 22)
        Me.Txt_EVisaNo.TabIndex = 78
        '
        'Tlp_TradeAppliedFor
        '
        Me.Tlp_TradeAppliedFor.AutoSize = True
        Me.Tlp_TradeAppliedFor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TradeAppliedFor.ColumnCount = 2
        Me.Tlp_TradeAppliedFor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_TradeAppliedFor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_TradeAppliedFor.Controls.Add(Me.Label17, 0, 0)
        Me.Tlp_TradeAppliedFor.Controls.Add(Me.Cmb_TradeAppliedFor, 1, 0)
        Me.Tlp_TradeAppliedFor.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TradeAppliedFor.Name = "Tlp_TradeAppliedFor"
        Me.Tlp_TradeAppliedFor.RowCount = 1
        Me.Tlp_TradeAppliedFor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_TradeAppliedFor.TabIndex = 79
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(3, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Trade Applied For"
        '
        'Cmb_TradeAppliedFor
        '
        Me.Cmb_TradeAppliedFor.FormattingEnabled = True
        Me.Cmb_TradeAppliedFor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TradeAppliedFor.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_TradeAppliedFor.Name = "Cmb_TradeAppliedFor"
        Me.Cmb_TradeAppliedFor.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_TradeAppliedFor.TabIndex = 80
        '
        'Tlp_Embassy
        '
        Me.Tlp_Embassy.AutoSize = True
        Me.Tlp_Embassy.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Embassy.ColumnCount = 2
        Me.Tlp_Embassy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Embassy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Embassy.Controls.Add(Me.Label18, 0, 0)
        Me.Tlp_Embassy.Controls.Add(Me.Cmb_Embassy, 1, 0)
        Me.Tlp_Embassy.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Embassy.Name = "Tlp_Embassy"
        Me.Tlp_Embassy.RowCount = 1
        Me.Tlp_Embassy.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Embassy.TabIndex = 81
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Embassy"
        '
        'Cmb_Embassy
        '
        Me.Cmb_Embassy.FormattingEnabled = True
        Me.Cmb_Embassy.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Embassy.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Embassy.Name = "Cmb_Embassy"
        Me.Cmb_Embassy.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Embassy.TabIndex = 82
        '
        'Tlp_Sponsor
        '
        Me.Tlp_Sponsor.AutoSize = True
        Me.Tlp_Sponsor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Sponsor.ColumnCount = 2
        Me.Tlp_Sponsor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Sponsor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Sponsor.Controls.Add(Me.Label19, 0, 0)
        Me.Tlp_Sponsor.Controls.Add(Me.Txt_Sponsor, 1, 0)
        Me.Tlp_Sponsor.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Sponsor.Name = "Tlp_Sponsor"
        Me.Tlp_Sponsor.RowCount = 1
        Me.Tlp_Sponsor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Sponsor.TabIndex = 83
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Sponsor"
        '
        'Txt_Sponsor
        '
        Me.Txt_Sponsor.MaxLength = 249
        Me.Txt_Sponsor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Sponsor.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Sponsor.Name = "Txt_Sponsor"
        Me.Txt_Sponsor.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Sponsor.TabIndex = 84
        '
        'Tlp_Kafeel
        '
        Me.Tlp_Kafeel.AutoSize = True
        Me.Tlp_Kafeel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Kafeel.ColumnCount = 2
        Me.Tlp_Kafeel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Kafeel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Kafeel.Controls.Add(Me.Label20, 0, 0)
        Me.Tlp_Kafeel.Controls.Add(Me.txt_Kafeel, 1, 0)
        Me.Tlp_Kafeel.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Kafeel.Name = "Tlp_Kafeel"
        Me.Tlp_Kafeel.RowCount = 1
        Me.Tlp_Kafeel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Kafeel.TabIndex = 85
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Kafeel"
        '
        'txt_Kafeel
        '
        Me.txt_Kafeel.MaxLength = 249
        Me.txt_Kafeel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Kafeel.Location = New System.Drawing.Point(104, 3)
        Me.txt_Kafeel.Name = "txt_Kafeel"
        Me.txt_Kafeel.Size = New System.Drawing.Size(279, 22)
        Me.txt_Kafeel.TabIndex = 86
        '
        'Tlp_CaseStatus
        '
        Me.Tlp_CaseStatus.AutoSize = True
        Me.Tlp_CaseStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CaseStatus.ColumnCount = 2
        Me.Tlp_CaseStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CaseStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CaseStatus.Controls.Add(Me.Label21, 0, 0)
        Me.Tlp_CaseStatus.Controls.Add(Me.Cmb_CaseStatus, 1, 0)
        Me.Tlp_CaseStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CaseStatus.Name = "Tlp_CaseStatus"
        Me.Tlp_CaseStatus.RowCount = 1
        Me.Tlp_CaseStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CaseStatus.TabIndex = 87
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(3, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Case Status"
        '
        'Cmb_CaseStatus
        '
        Me.Cmb_CaseStatus.FormattingEnabled = True
        Me.Cmb_CaseStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CaseStatus.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_CaseStatus.Name = "Cmb_CaseStatus"
        Me.Cmb_CaseStatus.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_CaseStatus.TabIndex = 88
        '
        'Flp_2
        '
        Me.Flp_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_2.AutoScroll = True
        Me.Flp_2.Controls.Add(Me.Tlp_Agent)
        Me.Flp_2.Controls.Add(Me.TableLayoutPanel8)
        Me.Flp_2.Controls.Add(Me.Tlp_FSCregNo)
        Me.Flp_2.Controls.Add(Me.Tlp_FSCregDate)
        Me.Flp_2.Controls.Add(Me.Tlp_OEPregDate)
        Me.Flp_2.Controls.Add(Me.Tlp_OEPServiceCharges)
        Me.Flp_2.Controls.Add(Me.Tlp_IdNo)
        Me.Flp_2.Controls.Add(Me.Tlp_TashiraNo)
        Me.Flp_2.Controls.Add(Me.Tlp_EVisaNo)
        Me.Flp_2.Controls.Add(Me.Tlp_TradeAppliedFor)
        Me.Flp_2.Controls.Add(Me.Tlp_Embassy)
        Me.Flp_2.Controls.Add(Me.Tlp_Sponsor)
        Me.Flp_2.Controls.Add(Me.Tlp_Kafeel)
        Me.Flp_2.Controls.Add(Me.Tlp_CaseStatus)
        Me.Flp_2.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_2.Location = New System.Drawing.Point(3, 3)
        Me.Flp_2.Name = "Flp_2"
        Me.Flp_2.Size = New System.Drawing.Size(780, 460)
        Me.Flp_2.TabIndex = 89
        Me.Flp_2.WrapContents = True
        '
        'Tb_AddAttachment
        '
        Me.Tb_AddAttachment.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AddAttachment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddAttachment.ForeColor = System.Drawing.Color.White
        Me.Tb_AddAttachment.Name = "Tb_AddAttachment"
        Me.Tb_AddAttachment.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_AddAttachment.Text = "Add"
        '
        'Tb_DeleteAttachment
        '
        Me.Tb_DeleteAttachment.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_DeleteAttachment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteAttachment.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteAttachment.Name = "Tb_DeleteAttachment"
        Me.Tb_DeleteAttachment.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_DeleteAttachment.Text = "Delete"
        '
        'Tb_DownloadAttachment
        '
        Me.Tb_DownloadAttachment.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_DownloadAttachment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DownloadAttachment.ForeColor = System.Drawing.Color.White
        Me.Tb_DownloadAttachment.Name = "Tb_DownloadAttachment"
        Me.Tb_DownloadAttachment.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_DownloadAttachment.Text = "Download"
        '
        'Tb_AddDeleteDownloadAttachment
        '
        Me.Tb_AddDeleteDownloadAttachment.AutoSize = False
        Me.Tb_AddDeleteDownloadAttachment.BackColor = System.Drawing.Color.White
        Me.Tb_AddDeleteDownloadAttachment.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteDownloadAttachment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_AddDeleteDownloadAttachment.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteDownloadAttachment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddAttachment, Me.Tb_DeleteAttachment, Me.Tb_DownloadAttachment})
        Me.Tb_AddDeleteDownloadAttachment.Location = New System.Drawing.Point(3, 3)
        Me.Tb_AddDeleteDownloadAttachment.Name = "Tb_AddDeleteDownloadAttachment"
        Me.Tb_AddDeleteDownloadAttachment.ShowItemToolTips = False
        Me.Tb_AddDeleteDownloadAttachment.Size = New System.Drawing.Size(400, 33)
        Me.Tb_AddDeleteDownloadAttachment.TabIndex = 90
        '
        'Grd_Attachment
        '
        Me.Grd_Attachment.AllowUserToAddRows = False
        Me.Grd_Attachment.AllowUserToDeleteRows = False
        Me.Grd_Attachment.AllowUserToResizeRows = False
        Me.Grd_Attachment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Attachment.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Attachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Attachment.Location = New System.Drawing.Point(3, 40)
        Me.Grd_Attachment.MultiSelect = False
        Me.Grd_Attachment.Name = "Grd_Attachment"
        Me.Grd_Attachment.ReadOnly = True
        Me.Grd_Attachment.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_Attachment.RowHeadersVisible = False
        Me.Grd_Attachment.Size = New System.Drawing.Size(970, 420)
        Me.Grd_Attachment.TabIndex = 91
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.Flp_Master)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage1.TabIndex = 92
        Me.TabPage1.Text = "Candidate"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Flp_2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage2.TabIndex = 93
        Me.TabPage2.Text = "Employment"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Tb_AddDeleteDownloadAttachment)
        Me.TabPage3.Controls.Add(Me.Grd_Attachment)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage3.TabIndex = 94
        Me.TabPage3.Text = "Attachments"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 30)
        Me.TabControl1.Location = New System.Drawing.Point(3, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(996, 505)
        Me.TabControl1.TabIndex = 95
        '
        'Tab_Entry
        '
        Me.Tab_Entry.BackColor = System.Drawing.Color.White
        Me.Tab_Entry.Controls.Add(Me.TabControl1)
        Me.Tab_Entry.Controls.Add(Me.Tb_Main)
        Me.Tab_Entry.Controls.Add(Me.Tb_Navigation)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(1002, 595)
        Me.Tab_Entry.TabIndex = 96
        Me.Tab_Entry.Text = "Entry"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label22, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Txt_CandidateNameFind, 1, 0)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel9.TabIndex = 97
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Name"
        '
        'Txt_CandidateNameFind
        '
        Me.Txt_CandidateNameFind.MaxLength = 249
        Me.Txt_CandidateNameFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateNameFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidateNameFind.Name = "Txt_CandidateNameFind"
        Me.Txt_CandidateNameFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidateNameFind.TabIndex = 98
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.AutoSize = True
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.Label23, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Txt_CandidateCNICFind, 1, 0)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel11.TabIndex = 99
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(3, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "CNIC"
        '
        'Txt_CandidateCNICFind
        '
        Me.Txt_CandidateCNICFind.MaxLength = 249
        Me.Txt_CandidateCNICFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateCNICFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidateCNICFind.Name = "Txt_CandidateCNICFind"
        Me.Txt_CandidateCNICFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidateCNICFind.TabIndex = 100
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.AutoSize = True
        Me.TableLayoutPanel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Txt_CandidatePassportNoFind, 1, 0)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel12.TabIndex = 101
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Passport No."
        '
        'Txt_CandidatePassportNoFind
        '
        Me.Txt_CandidatePassportNoFind.MaxLength = 249
        Me.Txt_CandidatePassportNoFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidatePassportNoFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CandidatePassportNoFind.Name = "Txt_CandidatePassportNoFind"
        Me.Txt_CandidatePassportNoFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_CandidatePassportNoFind.TabIndex = 102
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.AutoSize = True
        Me.TableLayoutPanel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.Label25, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Txt_TashiraNoFind, 1, 0)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel13.TabIndex = 103
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(3, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Tashira No."
        '
        'Txt_TashiraNoFind
        '
        Me.Txt_TashiraNoFind.MaxLength = 249
        Me.Txt_TashiraNoFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TashiraNoFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_TashiraNoFind.Name = "Txt_TashiraNoFind"
        Me.Txt_TashiraNoFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_TashiraNoFind.TabIndex = 104
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.AutoSize = True
        Me.TableLayoutPanel14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.Label26, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Txt_IdNoFind, 1, 0)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel14.TabIndex = 105
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Id No."
        '
        'Txt_IdNoFind
        '
        Me.Txt_IdNoFind.MaxLength = 249
        Me.Txt_IdNoFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_IdNoFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_IdNoFind.Name = "Txt_IdNoFind"
        Me.Txt_IdNoFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_IdNoFind.TabIndex = 106
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.AutoSize = True
        Me.TableLayoutPanel15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_EVisaNoFind, 1, 0)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel15.TabIndex = 107
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "E-Visa No."
        '
        'Txt_EVisaNoFind
        '
        Me.Txt_EVisaNoFind.MaxLength = 249
        Me.Txt_EVisaNoFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EVisaNoFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_EVisaNoFind.Name = "Txt_EVisaNoFind"
        Me.Txt_EVisaNoFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_EVisaNoFind.TabIndex = 108
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.AutoSize = True
        Me.TableLayoutPanel17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel17.ColumnCount = 2
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.Label28, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Cmb_TradeAppliedForFind, 1, 0)
        Me.TableLayoutPanel17.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 1
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel17.TabIndex = 109
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(3, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Trade"
        '
        'Cmb_TradeAppliedForFind
        '
        Me.Cmb_TradeAppliedForFind.FormattingEnabled = True
        Me.Cmb_TradeAppliedForFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TradeAppliedForFind.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_TradeAppliedForFind.Name = "Cmb_TradeAppliedForFind"
        Me.Cmb_TradeAppliedForFind.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_TradeAppliedForFind.TabIndex = 110
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.AutoSize = True
        Me.TableLayoutPanel18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Cmb_EmbassyFind, 1, 0)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel18.TabIndex = 111
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Embassy"
        '
        'Cmb_EmbassyFind
        '
        Me.Cmb_EmbassyFind.FormattingEnabled = True
        Me.Cmb_EmbassyFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_EmbassyFind.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_EmbassyFind.Name = "Cmb_EmbassyFind"
        Me.Cmb_EmbassyFind.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_EmbassyFind.TabIndex = 112
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.AutoSize = True
        Me.TableLayoutPanel19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel19.ColumnCount = 2
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.Label30, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Txt_SponsorFind, 1, 0)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel19.TabIndex = 113
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label30.Location = New System.Drawing.Point(3, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Sponsor"
        '
        'Txt_SponsorFind
        '
        Me.Txt_SponsorFind.MaxLength = 249
        Me.Txt_SponsorFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SponsorFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_SponsorFind.Name = "Txt_SponsorFind"
        Me.Txt_SponsorFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_SponsorFind.TabIndex = 114
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.AutoSize = True
        Me.TableLayoutPanel20.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel20.ColumnCount = 2
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel20.Controls.Add(Me.Label32, 0, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.txt_KafeelFind, 1, 0)
        Me.TableLayoutPanel20.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel20.TabIndex = 115
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Kafeel"
        '
        'txt_KafeelFind
        '
        Me.txt_KafeelFind.MaxLength = 249
        Me.txt_KafeelFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_KafeelFind.Location = New System.Drawing.Point(104, 3)
        Me.txt_KafeelFind.Name = "txt_KafeelFind"
        Me.txt_KafeelFind.Size = New System.Drawing.Size(279, 22)
        Me.txt_KafeelFind.TabIndex = 116
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.AutoSize = True
        Me.TableLayoutPanel21.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel21.ColumnCount = 2
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel21.Controls.Add(Me.Label33, 0, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.Cmb_CaseStatusFind, 1, 0)
        Me.TableLayoutPanel21.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 1
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel21.TabIndex = 117
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(3, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Case Status"
        '
        'Cmb_CaseStatusFind
        '
        Me.Cmb_CaseStatusFind.FormattingEnabled = True
        Me.Cmb_CaseStatusFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CaseStatusFind.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_CaseStatusFind.Name = "Cmb_CaseStatusFind"
        Me.Cmb_CaseStatusFind.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_CaseStatusFind.TabIndex = 118
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 4
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel10.Controls.Add(Me.Label34, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Cmb_AgentsFind, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Rb_DirectPassengerFind, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Rb_AgentFind, 3, 0)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel10.TabIndex = 119
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label34.Location = New System.Drawing.Point(3, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Agent"
        '
        'Cmb_AgentsFind
        '
        Me.Cmb_AgentsFind.FormattingEnabled = True
        Me.Cmb_AgentsFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_AgentsFind.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_AgentsFind.Name = "Cmb_AgentsFind"
        Me.Cmb_AgentsFind.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_AgentsFind.TabIndex = 120
        '
        'Rb_DirectPassengerFind
        '
        Me.Rb_DirectPassengerFind.AutoSize = True
        Me.Rb_DirectPassengerFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_DirectPassengerFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_DirectPassengerFind.Name = "Rb_DirectPassengerFind"
        Me.Rb_DirectPassengerFind.TabIndex = 121
        Me.Rb_DirectPassengerFind.Text = "Direct Passenger"
        Me.Rb_DirectPassengerFind.UseVisualStyleBackColor = True
        '
        'Rb_AgentFind
        '
        Me.Rb_AgentFind.AutoSize = True
        Me.Rb_AgentFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_AgentFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_AgentFind.Name = "Rb_AgentFind"
        Me.Rb_AgentFind.TabIndex = 122
        Me.Rb_AgentFind.Text = "Agent"
        Me.Rb_AgentFind.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.TableLayoutPanel5.Controls.Add(Me.Label43, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Txt_ChargesFrom, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label42, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Txt_ChargesTo, 3, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel5.TabIndex = 123
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Location = New System.Drawing.Point(3, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Charges from"
        '
        'Txt_ChargesFrom
        '
        Me.Txt_ChargesFrom.MaxLength = 249
        Me.Txt_ChargesFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChargesFrom.Location = New System.Drawing.Point(104, 3)
        Me.Txt_ChargesFrom.Name = "Txt_ChargesFrom"
        Me.Txt_ChargesFrom.Size = New System.Drawing.Size(279, 22)
        Me.Txt_ChargesFrom.TabIndex = 124
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 125
        Me.Label42.Text = "to"
        '
        'Txt_ChargesTo
        '
        Me.Txt_ChargesTo.MaxLength = 249
        Me.Txt_ChargesTo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChargesTo.Location = New System.Drawing.Point(104, 3)
        Me.Txt_ChargesTo.Name = "Txt_ChargesTo"
        Me.Txt_ChargesTo.Size = New System.Drawing.Size(120, 22)
        Me.Txt_ChargesTo.TabIndex = 126
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 127
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        '
        'Flp_List
        '
        Me.Flp_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_List.AutoScroll = True
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel9)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel11)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel12)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel13)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel14)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel15)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel17)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel18)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel19)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel20)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel21)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel10)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel5)
        Me.Flp_List.Controls.Add(Me.Cmd_ShowResults)
        Me.Flp_List.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_List.Location = New System.Drawing.Point(3, 3)
        Me.Flp_List.Name = "Flp_List"
        Me.Flp_List.Size = New System.Drawing.Size(990, 200)
        Me.Flp_List.TabIndex = 128
        Me.Flp_List.WrapContents = True
        '
        'Lbl_TotalCandidatesFound
        '
        Me.Lbl_TotalCandidatesFound.Name = "Lbl_TotalCandidatesFound"
        Me.Lbl_TotalCandidatesFound.Text = "0"
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_ResultActions.AutoSize = False
        Me.tb_ResultActions.BackColor = System.Drawing.Color.White
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.None
        Me.tb_ResultActions.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Lbl_TotalCandidatesFound})
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 206)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.ShowItemToolTips = False
        Me.tb_ResultActions.Size = New System.Drawing.Size(990, 28)
        Me.tb_ResultActions.TabIndex = 129
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeRows = False
        Me.Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.Location = New System.Drawing.Point(3, 236)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_Results.RowHeadersVisible = False
        Me.Grd_Results.Size = New System.Drawing.Size(990, 350)
        Me.Grd_Results.TabIndex = 130
        '
        'Tab_List
        '
        Me.Tab_List.BackColor = System.Drawing.Color.White
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Controls.Add(Me.Flp_List)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_List.Size = New System.Drawing.Size(1002, 595)
        Me.Tab_List.TabIndex = 131
        Me.Tab_List.Text = "List"
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeRows = False
        Me.Grd_Setup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_Setup.RowHeadersVisible = False
        Me.Grd_Setup.Size = New System.Drawing.Size(990, 580)
        Me.Grd_Setup.TabIndex = 132
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1002, 595)
        Me.Tab_Setup.TabIndex = 133
        Me.Tab_Setup.Text = "Setup"
        '
        'Frm_CandidatesEmployees
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1010, 711)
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
        Me.Name = "Frm_CandidatesEmployees"
        Me.Text = "Candidates"
        CType(Me.Grd_Attachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        Me.Tab_Setup.PerformLayout()
        Me.Tab_List.ResumeLayout(False)
        Me.Tab_List.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.Flp_List.ResumeLayout(False)
        Me.Flp_List.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Tb_AddDeleteDownloadAttachment.ResumeLayout(False)
        Me.Tb_AddDeleteDownloadAttachment.PerformLayout()
        Me.Flp_2.ResumeLayout(False)
        Me.Flp_2.PerformLayout()
        Me.Tlp_CaseStatus.ResumeLayout(False)
        Me.Tlp_CaseStatus.PerformLayout()
        Me.Tlp_Kafeel.ResumeLayout(False)
        Me.Tlp_Kafeel.PerformLayout()
        Me.Tlp_Sponsor.ResumeLayout(False)
        Me.Tlp_Sponsor.PerformLayout()
        Me.Tlp_Embassy.ResumeLayout(False)
        Me.Tlp_Embassy.PerformLayout()
        Me.Tlp_TradeAppliedFor.ResumeLayout(False)
        Me.Tlp_TradeAppliedFor.PerformLayout()
        Me.Tlp_EVisaNo.ResumeLayout(False)
        Me.Tlp_EVisaNo.PerformLayout()
        Me.Tlp_TashiraNo.ResumeLayout(False)
        Me.Tlp_TashiraNo.PerformLayout()
        Me.Tlp_IdNo.ResumeLayout(False)
        Me.Tlp_IdNo.PerformLayout()
        Me.Tlp_OEPServiceCharges.ResumeLayout(False)
        Me.Tlp_OEPServiceCharges.PerformLayout()
        Me.Tlp_OEPregDate.ResumeLayout(False)
        Me.Tlp_OEPregDate.PerformLayout()
        Me.Tlp_FSCregDate.ResumeLayout(False)
        Me.Tlp_FSCregDate.PerformLayout()
        Me.Tlp_FSCregNo.ResumeLayout(False)
        Me.Tlp_FSCregNo.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.Tlp_Agent.ResumeLayout(False)
        Me.Tlp_Agent.PerformLayout()
        Me.Flp_Master.ResumeLayout(False)
        Me.Flp_Master.PerformLayout()
        Me.Tlp_BankAccountName.ResumeLayout(False)
        Me.Tlp_BankAccountName.PerformLayout()
        Me.Tlp_BankAccountNumber.ResumeLayout(False)
        Me.Tlp_BankAccountNumber.PerformLayout()
        Me.Tlp_BankAccountTitle.ResumeLayout(False)
        Me.Tlp_BankAccountTitle.PerformLayout()
        Me.Tlp_Registered_In.ResumeLayout(False)
        Me.Tlp_Registered_In.PerformLayout()
        Me.Tlp_Reg_Book_Stat.ResumeLayout(False)
        Me.Tlp_Reg_Book_Stat.PerformLayout()
        Me.Tlp_HorsePower.ResumeLayout(False)
        Me.Tlp_HorsePower.PerformLayout()
        Me.Tlp_Model.ResumeLayout(False)
        Me.Tlp_Model.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.Tlp_Engine.ResumeLayout(False)
        Me.Tlp_Engine.PerformLayout()
        Me.Tlp_Chassis.ResumeLayout(False)
        Me.Tlp_Chassis.PerformLayout()
        Me.Tlp_Category.ResumeLayout(False)
        Me.Tlp_Category.PerformLayout()
        Me.Tlp_Tyres.ResumeLayout(False)
        Me.Tlp_Tyres.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.Tlp_Make.ResumeLayout(False)
        Me.Tlp_Make.PerformLayout()
        Me.Tlp_Cylinders.ResumeLayout(False)
        Me.Tlp_Cylinders.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.Tlp_Engine_Capacity.ResumeLayout(False)
        Me.Tlp_Engine_Capacity.PerformLayout()
        Me.Tlp_Loading_Capacity.ResumeLayout(False)
        Me.Tlp_Loading_Capacity.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tlp_Reg.ResumeLayout(False)
        Me.Tlp_Reg.PerformLayout()
        Me.Tlp_EntryDate.ResumeLayout(False)
        Me.Tlp_EntryDate.PerformLayout()
        Me.Tlp_DisplayId.ResumeLayout(False)
        Me.Tlp_DisplayId.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
