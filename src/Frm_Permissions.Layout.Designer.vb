' The layout of Frm_Permissions: its code had no InitializeComponent; this plain designer makes the
' controls its code uses, in the layout of the sibling HR screens (caption, fiscal year and
' company, then the Entry, List and Setup tabs).
Partial Class Frm_Permissions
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
        Me.Tlp_PTN = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_PTN = New System.Windows.Forms.TextBox()
        Me.Tlp_Demand = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Demand = New System.Windows.Forms.Label()
        Me.Txt_Demand = New System.Windows.Forms.TextBox()
        Me.Tlp_DemandDate = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_DemandDate = New System.Windows.Forms.Label()
        Me.Txt_DemandDate = New System.Windows.Forms.TextBox()
        Me.Tlp_RequestDate = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RequestDate = New System.Windows.Forms.Label()
        Me.Dt_RequestDate = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_POA_No = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_POA_No = New System.Windows.Forms.Label()
        Me.Txt_POA_No = New System.Windows.Forms.TextBox()
        Me.Tlp_POA_Date = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_POA_Date = New System.Windows.Forms.Label()
        Me.Txt_PoaDate = New System.Windows.Forms.TextBox()
        Me.Flp_1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_EmployerType = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmployerType = New System.Windows.Forms.Label()
        Me.cmb_EmployerType = New System.Windows.Forms.ComboBox()
        Me.Tlp_Employer_Name = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Employer_Name = New System.Windows.Forms.Label()
        Me.Txt_Employer_Name = New System.Windows.Forms.TextBox()
        Me.Tlp_Employer_National_Id = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Employer_National_Id = New System.Windows.Forms.Label()
        Me.Txt_Employer_National_Id = New System.Windows.Forms.TextBox()
        Me.Tlp_EmployerAddress = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_EmployerAddress = New System.Windows.Forms.Label()
        Me.Txt_EmployerAddress = New System.Windows.Forms.TextBox()
        Me.Tlp_Employer_Country = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Employer_Country = New System.Windows.Forms.Label()
        Me.Cmb_Employer_Country = New System.Windows.Forms.ComboBox()
        Me.Tlp_Employer_Phone = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Employer_Phone = New System.Windows.Forms.Label()
        Me.Txt_Employer_Phone = New System.Windows.Forms.TextBox()
        Me.Tlp_Employer_Fax = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Employer_Fax = New System.Windows.Forms.Label()
        Me.Txt_Employer_Fax = New System.Windows.Forms.TextBox()
        Me.Lbl_Employer_Email = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NTN_No = New System.Windows.Forms.Label()
        Me.Txt_Employer_Email = New System.Windows.Forms.TextBox()
        Me.Tlp_Employer_Website = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Employer_Website = New System.Windows.Forms.Label()
        Me.Txt_Employer_Website = New System.Windows.Forms.TextBox()
        Me.Flp_2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Employment_Detail_Id = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Employment_Detail_Id = New System.Windows.Forms.Label()
        Me.Txt_Employment_Detail_Id = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_trade_category = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_trade_category = New System.Windows.Forms.Label()
        Me.Cmb_employment_trade_category = New System.Windows.Forms.ComboBox()
        Me.Tlp_employment_job_title = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_job_title = New System.Windows.Forms.Label()
        Me.Txt_employment_job_title = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_no_of_persons_requested = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_no_of_persons_requested = New System.Windows.Forms.Label()
        Me.Txt_employment_no_of_persons_requested = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_no_of_persons_granted = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_no_of_persons_granted = New System.Windows.Forms.Label()
        Me.Txt_employment_no_of_persons_granted = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_no_of_persons_registered = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_no_of_persons_registered = New System.Windows.Forms.Label()
        Me.Txt_employment_no_of_persons_registered = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_no_of_persons_reg_requests = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_no_of_persons_reg_requests = New System.Windows.Forms.Label()
        Me.Txt_employment_no_of_persons_reg_requests = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_contract_period = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_contract_period = New System.Windows.Forms.Label()
        Me.Txt_employment_contract_period = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_overtime = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_overtime = New System.Windows.Forms.Label()
        Me.Txt_employment_overtime = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_salary = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_salary = New System.Windows.Forms.Label()
        Me.Txt_employment_salary = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_working_hours = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_working_hours = New System.Windows.Forms.Label()
        Me.Txt_employment_working_hours = New System.Windows.Forms.TextBox()
        Me.Tlp_employment_place_of_duty = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_employment_place_of_duty = New System.Windows.Forms.Label()
        Me.Cmb_employment_place_of_duty = New System.Windows.Forms.ComboBox()
        Me.Flp_3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_benefits_accomodation = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_benefits_accomodation = New System.Windows.Forms.Label()
        Me.Cmb_benefits_accomodation = New System.Windows.Forms.ComboBox()
        Me.txt_benefits_accomodation = New System.Windows.Forms.TextBox()
        Me.Tlp_benefits_freefood = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_benefits_freefood = New System.Windows.Forms.Label()
        Me.Cmb_benefits_freefood = New System.Windows.Forms.ComboBox()
        Me.txt_benefits_freefood = New System.Windows.Forms.TextBox()
        Me.Tlp_benefits_freeticket = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_benefits_freeticket = New System.Windows.Forms.Label()
        Me.Cmb_benefits_freeticket = New System.Windows.Forms.ComboBox()
        Me.Txt_benefits_freeticket = New System.Windows.Forms.TextBox()
        Me.Tlp_benefits_freemedical = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_benefits_freemedical = New System.Windows.Forms.Label()
        Me.Cmb_benefits_freemedical = New System.Windows.Forms.ComboBox()
        Me.Txt_benefits_freemedical = New System.Windows.Forms.TextBox()
        Me.Tlp_benefits_healthinsurance = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_benefits_healthinsurance = New System.Windows.Forms.Label()
        Me.Cmb_benefits_healthinsurance = New System.Windows.Forms.ComboBox()
        Me.Txt_benefits_healthinsurance = New System.Windows.Forms.TextBox()
        Me.Tlp_benefits_transportation = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_benefits_transportation = New System.Windows.Forms.Label()
        Me.Cmb_benefits_transportation = New System.Windows.Forms.ComboBox()
        Me.txt_benefits_transportation = New System.Windows.Forms.TextBox()
        Me.Tlp_benefits_others = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_benefits_others = New System.Windows.Forms.Label()
        Me.Cmb_benefits_others = New System.Windows.Forms.ComboBox()
        Me.Txt_benefits_others = New System.Windows.Forms.TextBox()
        Me.Flp_4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Demand_UnSkilled = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Demand_UnSkilled = New System.Windows.Forms.Label()
        Me.Txt_Demand_UnSkilled = New System.Windows.Forms.TextBox()
        Me.Tlp_Demand_SemiSkilled = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Demand_SemiSkilled = New System.Windows.Forms.Label()
        Me.Txt_Demand_SemiSkilled = New System.Windows.Forms.TextBox()
        Me.Tlp_Demand_Skilled = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Demand_Skilled = New System.Windows.Forms.Label()
        Me.Txt_Demand_Skilled = New System.Windows.Forms.TextBox()
        Me.Tlp_Demand_HighlySkilled = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Demand_HighlySkilled = New System.Windows.Forms.Label()
        Me.Txt_Demand_HighlySkilled = New System.Windows.Forms.TextBox()
        Me.Tlp_Demand_HighlyQualified = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Demand_HighlyQualified = New System.Windows.Forms.Label()
        Me.Txt_Demand_HighlyQualified = New System.Windows.Forms.TextBox()
        Me.Flp_5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Q1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmb_Q1 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cmb_Q2 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cmb_Q3 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cmb_Q4 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_Q5 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Cmb_Q6 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Cmb_Q7 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Cmb_Q8 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Q9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Cmb_Q9 = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tb_AddAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DownloadAttachment = New System.Windows.Forms.ToolStripButton()
        Me.Tb_AddDeleteDownloadAttachment = New System.Windows.Forms.ToolStrip()
        Me.Grd_Attachment = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.Tlp_LocationFindFrom = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_NameFind = New System.Windows.Forms.Label()
        Me.Txt_NameFind = New System.Windows.Forms.TextBox()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Flp_List = New System.Windows.Forms.FlowLayoutPanel()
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
        Me.Tlp_PTN.SuspendLayout()
        Me.Tlp_Demand.SuspendLayout()
        Me.Tlp_DemandDate.SuspendLayout()
        Me.Tlp_RequestDate.SuspendLayout()
        Me.Tlp_POA_No.SuspendLayout()
        Me.Tlp_POA_Date.SuspendLayout()
        Me.Flp_1.SuspendLayout()
        Me.Tlp_EmployerType.SuspendLayout()
        Me.Tlp_Employer_Name.SuspendLayout()
        Me.Tlp_Employer_National_Id.SuspendLayout()
        Me.Tlp_EmployerAddress.SuspendLayout()
        Me.Tlp_Employer_Country.SuspendLayout()
        Me.Tlp_Employer_Phone.SuspendLayout()
        Me.Tlp_Employer_Fax.SuspendLayout()
        Me.Lbl_Employer_Email.SuspendLayout()
        Me.Tlp_Employer_Website.SuspendLayout()
        Me.Flp_2.SuspendLayout()
        Me.Tlp_Employment_Detail_Id.SuspendLayout()
        Me.Tlp_employment_trade_category.SuspendLayout()
        Me.Tlp_employment_job_title.SuspendLayout()
        Me.Tlp_employment_no_of_persons_requested.SuspendLayout()
        Me.Tlp_employment_no_of_persons_granted.SuspendLayout()
        Me.Tlp_employment_no_of_persons_registered.SuspendLayout()
        Me.Tlp_employment_no_of_persons_reg_requests.SuspendLayout()
        Me.Tlp_employment_contract_period.SuspendLayout()
        Me.Tlp_employment_overtime.SuspendLayout()
        Me.Tlp_employment_salary.SuspendLayout()
        Me.Tlp_employment_working_hours.SuspendLayout()
        Me.Tlp_employment_place_of_duty.SuspendLayout()
        Me.Flp_3.SuspendLayout()
        Me.Tlp_benefits_accomodation.SuspendLayout()
        Me.Tlp_benefits_freefood.SuspendLayout()
        Me.Tlp_benefits_freeticket.SuspendLayout()
        Me.Tlp_benefits_freemedical.SuspendLayout()
        Me.Tlp_benefits_healthinsurance.SuspendLayout()
        Me.Tlp_benefits_transportation.SuspendLayout()
        Me.Tlp_benefits_others.SuspendLayout()
        Me.Flp_4.SuspendLayout()
        Me.Tlp_Demand_UnSkilled.SuspendLayout()
        Me.Tlp_Demand_SemiSkilled.SuspendLayout()
        Me.Tlp_Demand_Skilled.SuspendLayout()
        Me.Tlp_Demand_HighlySkilled.SuspendLayout()
        Me.Tlp_Demand_HighlyQualified.SuspendLayout()
        Me.Flp_5.SuspendLayout()
        Me.Tlp_Q1.SuspendLayout()
        Me.Tlp_Q2.SuspendLayout()
        Me.Tlp_Q3.SuspendLayout()
        Me.Tlp_Q4.SuspendLayout()
        Me.Tlp_Q5.SuspendLayout()
        Me.Tlp_Q6.SuspendLayout()
        Me.Tlp_Q7.SuspendLayout()
        Me.Tlp_Q8.SuspendLayout()
        Me.Tlp_Q9.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tb_AddDeleteDownloadAttachment.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.Tlp_LocationFindFrom.SuspendLayout()
        Me.Flp_List.SuspendLayout()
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
        Me.Lbl_FormCaption.Text = "Permissions"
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
        Me.Lbl_DisplayId.Text = "Permission #"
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
        'Tlp_PTN
        '
        Me.Tlp_PTN.AutoSize = True
        Me.Tlp_PTN.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PTN.ColumnCount = 2
        Me.Tlp_PTN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PTN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PTN.Controls.Add(Me.Label2, 0, 0)
        Me.Tlp_PTN.Controls.Add(Me.Txt_PTN, 1, 0)
        Me.Tlp_PTN.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PTN.Name = "Tlp_PTN"
        Me.Tlp_PTN.RowCount = 1
        Me.Tlp_PTN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PTN.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "PTN No."
        '
        'Txt_PTN
        '
        Me.Txt_PTN.MaxLength = 249
        Me.Txt_PTN.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PTN.Location = New System.Drawing.Point(104, 3)
        Me.Txt_PTN.Name = "Txt_PTN"
        Me.Txt_PTN.Size = New System.Drawing.Size(279, 22)
        Me.Txt_PTN.TabIndex = 14
        '
        'Tlp_Demand
        '
        Me.Tlp_Demand.AutoSize = True
        Me.Tlp_Demand.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Demand.ColumnCount = 2
        Me.Tlp_Demand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Demand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Demand.Controls.Add(Me.Lbl_Demand, 0, 0)
        Me.Tlp_Demand.Controls.Add(Me.Txt_Demand, 1, 0)
        Me.Tlp_Demand.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Demand.Name = "Tlp_Demand"
        Me.Tlp_Demand.RowCount = 1
        Me.Tlp_Demand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Demand.TabIndex = 15
        '
        'Lbl_Demand
        '
        Me.Lbl_Demand.AutoSize = True
        Me.Lbl_Demand.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Demand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Demand.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Demand.Name = "Lbl_Demand"
        Me.Lbl_Demand.Text = "Demand No."
        '
        'Txt_Demand
        '
        Me.Txt_Demand.MaxLength = 249
        Me.Txt_Demand.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Demand.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Demand.Name = "Txt_Demand"
        Me.Txt_Demand.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Demand.TabIndex = 16
        '
        'Tlp_DemandDate
        '
        Me.Tlp_DemandDate.AutoSize = True
        Me.Tlp_DemandDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DemandDate.ColumnCount = 2
        Me.Tlp_DemandDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DemandDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DemandDate.Controls.Add(Me.Lbl_DemandDate, 0, 0)
        Me.Tlp_DemandDate.Controls.Add(Me.Txt_DemandDate, 1, 0)
        Me.Tlp_DemandDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DemandDate.Name = "Tlp_DemandDate"
        Me.Tlp_DemandDate.RowCount = 1
        Me.Tlp_DemandDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DemandDate.TabIndex = 17
        '
        'Lbl_DemandDate
        '
        Me.Lbl_DemandDate.AutoSize = True
        Me.Lbl_DemandDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DemandDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DemandDate.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DemandDate.Name = "Lbl_DemandDate"
        Me.Lbl_DemandDate.Text = "Demand Date"
        '
        'Txt_DemandDate
        '
        Me.Txt_DemandDate.MaxLength = 249
        Me.Txt_DemandDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DemandDate.Location = New System.Drawing.Point(104, 3)
        Me.Txt_DemandDate.Name = "Txt_DemandDate"
        Me.Txt_DemandDate.Size = New System.Drawing.Size(279, 22)
        Me.Txt_DemandDate.TabIndex = 18
        '
        'Tlp_RequestDate
        '
        Me.Tlp_RequestDate.AutoSize = True
        Me.Tlp_RequestDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RequestDate.ColumnCount = 2
        Me.Tlp_RequestDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RequestDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RequestDate.Controls.Add(Me.Lbl_RequestDate, 0, 0)
        Me.Tlp_RequestDate.Controls.Add(Me.Dt_RequestDate, 1, 0)
        Me.Tlp_RequestDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RequestDate.Name = "Tlp_RequestDate"
        Me.Tlp_RequestDate.RowCount = 1
        Me.Tlp_RequestDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RequestDate.TabIndex = 19
        '
        'Lbl_RequestDate
        '
        Me.Lbl_RequestDate.AutoSize = True
        Me.Lbl_RequestDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RequestDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RequestDate.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_RequestDate.Name = "Lbl_RequestDate"
        Me.Lbl_RequestDate.Text = "Request Date"
        '
        'Dt_RequestDate
        '
        Me.Dt_RequestDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_RequestDate.CustomFormat = "dd/MM/yyyy"
        Me.Dt_RequestDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_RequestDate.Location = New System.Drawing.Point(104, 3)
        Me.Dt_RequestDate.Name = "Dt_RequestDate"
        Me.Dt_RequestDate.Size = New System.Drawing.Size(279, 22)
        Me.Dt_RequestDate.TabIndex = 20
        '
        'Tlp_POA_No
        '
        Me.Tlp_POA_No.AutoSize = True
        Me.Tlp_POA_No.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_POA_No.ColumnCount = 2
        Me.Tlp_POA_No.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_POA_No.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_POA_No.Controls.Add(Me.Lbl_POA_No, 0, 0)
        Me.Tlp_POA_No.Controls.Add(Me.Txt_POA_No, 1, 0)
        Me.Tlp_POA_No.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_POA_No.Name = "Tlp_POA_No"
        Me.Tlp_POA_No.RowCount = 1
        Me.Tlp_POA_No.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_POA_No.TabIndex = 21
        '
        'Lbl_POA_No
        '
        Me.Lbl_POA_No.AutoSize = True
        Me.Lbl_POA_No.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_POA_No.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_POA_No.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_POA_No.Name = "Lbl_POA_No"
        Me.Lbl_POA_No.Text = "POA No."
        '
        'Txt_POA_No
        '
        Me.Txt_POA_No.MaxLength = 249
        Me.Txt_POA_No.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_POA_No.Location = New System.Drawing.Point(104, 3)
        Me.Txt_POA_No.Name = "Txt_POA_No"
        Me.Txt_POA_No.Size = New System.Drawing.Size(279, 22)
        Me.Txt_POA_No.TabIndex = 22
        '
        'Tlp_POA_Date
        '
        Me.Tlp_POA_Date.AutoSize = True
        Me.Tlp_POA_Date.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_POA_Date.ColumnCount = 2
        Me.Tlp_POA_Date.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_POA_Date.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_POA_Date.Controls.Add(Me.Lbl_POA_Date, 0, 0)
        Me.Tlp_POA_Date.Controls.Add(Me.Txt_PoaDate, 1, 0)
        Me.Tlp_POA_Date.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_POA_Date.Name = "Tlp_POA_Date"
        Me.Tlp_POA_Date.RowCount = 1
        Me.Tlp_POA_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_POA_Date.TabIndex = 23
        '
        'Lbl_POA_Date
        '
        Me.Lbl_POA_Date.AutoSize = True
        Me.Lbl_POA_Date.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_POA_Date.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_POA_Date.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_POA_Date.Name = "Lbl_POA_Date"
        Me.Lbl_POA_Date.Text = "POA Date"
        '
        'Txt_PoaDate
        '
        Me.Txt_PoaDate.MaxLength = 249
        Me.Txt_PoaDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PoaDate.Location = New System.Drawing.Point(104, 3)
        Me.Txt_PoaDate.Name = "Txt_PoaDate"
        Me.Txt_PoaDate.Size = New System.Drawing.Size(279, 22)
        Me.Txt_PoaDate.TabIndex = 24
        '
        'Flp_1
        '
        Me.Flp_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_1.AutoScroll = True
        Me.Flp_1.Controls.Add(Me.Tlp_DisplayId)
        Me.Flp_1.Controls.Add(Me.Tlp_PTN)
        Me.Flp_1.Controls.Add(Me.Tlp_Demand)
        Me.Flp_1.Controls.Add(Me.Tlp_DemandDate)
        Me.Flp_1.Controls.Add(Me.Tlp_RequestDate)
        Me.Flp_1.Controls.Add(Me.Tlp_POA_No)
        Me.Flp_1.Controls.Add(Me.Tlp_POA_Date)
        Me.Flp_1.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_1.Location = New System.Drawing.Point(3, 3)
        Me.Flp_1.Name = "Flp_1"
        Me.Flp_1.Size = New System.Drawing.Size(780, 460)
        Me.Flp_1.TabIndex = 25
        Me.Flp_1.WrapContents = True
        '
        'Tlp_EmployerType
        '
        Me.Tlp_EmployerType.AutoSize = True
        Me.Tlp_EmployerType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_EmployerType.ColumnCount = 2
        Me.Tlp_EmployerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_EmployerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_EmployerType.Controls.Add(Me.Lbl_EmployerType, 0, 0)
        Me.Tlp_EmployerType.Controls.Add(Me.cmb_EmployerType, 1, 0)
        Me.Tlp_EmployerType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_EmployerType.Name = "Tlp_EmployerType"
        Me.Tlp_EmployerType.RowCount = 1
        Me.Tlp_EmployerType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_EmployerType.TabIndex = 26
        '
        'Lbl_EmployerType
        '
        Me.Lbl_EmployerType.AutoSize = True
        Me.Lbl_EmployerType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmployerType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmployerType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmployerType.Name = "Lbl_EmployerType"
        Me.Lbl_EmployerType.Text = "Employer Type"
        '
        'cmb_EmployerType
        '
        Me.cmb_EmployerType.FormattingEnabled = True
        Me.cmb_EmployerType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_EmployerType.Location = New System.Drawing.Point(104, 3)
        Me.cmb_EmployerType.Name = "cmb_EmployerType"
        Me.cmb_EmployerType.Size = New System.Drawing.Size(279, 22)
        Me.cmb_EmployerType.TabIndex = 27
        '
        'Tlp_Employer_Name
        '
        Me.Tlp_Employer_Name.AutoSize = True
        Me.Tlp_Employer_Name.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employer_Name.ColumnCount = 2
        Me.Tlp_Employer_Name.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employer_Name.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employer_Name.Controls.Add(Me.Lbl_Employer_Name, 0, 0)
        Me.Tlp_Employer_Name.Controls.Add(Me.Txt_Employer_Name, 1, 0)
        Me.Tlp_Employer_Name.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employer_Name.Name = "Tlp_Employer_Name"
        Me.Tlp_Employer_Name.RowCount = 1
        Me.Tlp_Employer_Name.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employer_Name.TabIndex = 28
        '
        'Lbl_Employer_Name
        '
        Me.Lbl_Employer_Name.AutoSize = True
        Me.Lbl_Employer_Name.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employer_Name.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employer_Name.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employer_Name.Name = "Lbl_Employer_Name"
        Me.Lbl_Employer_Name.Text = "Employer Name"
        '
        'Txt_Employer_Name
        '
        Me.Txt_Employer_Name.MaxLength = 249
        Me.Txt_Employer_Name.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Employer_Name.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Employer_Name.Name = "Txt_Employer_Name"
        Me.Txt_Employer_Name.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Employer_Name.TabIndex = 29
        '
        'Tlp_Employer_National_Id
        '
        Me.Tlp_Employer_National_Id.AutoSize = True
        Me.Tlp_Employer_National_Id.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employer_National_Id.ColumnCount = 2
        Me.Tlp_Employer_National_Id.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employer_National_Id.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employer_National_Id.Controls.Add(Me.Lbl_Employer_National_Id, 0, 0)
        Me.Tlp_Employer_National_Id.Controls.Add(Me.Txt_Employer_National_Id, 1, 0)
        Me.Tlp_Employer_National_Id.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employer_National_Id.Name = "Tlp_Employer_National_Id"
        Me.Tlp_Employer_National_Id.RowCount = 1
        Me.Tlp_Employer_National_Id.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employer_National_Id.TabIndex = 30
        '
        'Lbl_Employer_National_Id
        '
        Me.Lbl_Employer_National_Id.AutoSize = True
        Me.Lbl_Employer_National_Id.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employer_National_Id.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employer_National_Id.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employer_National_Id.Name = "Lbl_Employer_National_Id"
        Me.Lbl_Employer_National_Id.Text = "National Id"
        '
        'Txt_Employer_National_Id
        '
        Me.Txt_Employer_National_Id.MaxLength = 249
        Me.Txt_Employer_National_Id.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Employer_National_Id.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Employer_National_Id.Name = "Txt_Employer_National_Id"
        Me.Txt_Employer_National_Id.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Employer_National_Id.TabIndex = 31
        '
        'Tlp_EmployerAddress
        '
        Me.Tlp_EmployerAddress.AutoSize = True
        Me.Tlp_EmployerAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_EmployerAddress.ColumnCount = 2
        Me.Tlp_EmployerAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_EmployerAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_EmployerAddress.Controls.Add(Me.Lbl_EmployerAddress, 0, 0)
        Me.Tlp_EmployerAddress.Controls.Add(Me.Txt_EmployerAddress, 1, 0)
        Me.Tlp_EmployerAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_EmployerAddress.Name = "Tlp_EmployerAddress"
        Me.Tlp_EmployerAddress.RowCount = 1
        Me.Tlp_EmployerAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.Tlp_EmployerAddress.TabIndex = 32
        '
        'Lbl_EmployerAddress
        '
        Me.Lbl_EmployerAddress.AutoSize = True
        Me.Lbl_EmployerAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmployerAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_EmployerAddress.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_EmployerAddress.Name = "Lbl_EmployerAddress"
        Me.Lbl_EmployerAddress.Text = "Address"
        '
        'Txt_EmployerAddress
        '
        Me.Txt_EmployerAddress.Multiline = True
        Me.Txt_EmployerAddress.MaxLength = 249
        Me.Txt_EmployerAddress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EmployerAddress.Location = New System.Drawing.Point(104, 3)
        Me.Txt_EmployerAddress.Name = "Txt_EmployerAddress"
        Me.Txt_EmployerAddress.Size = New System.Drawing.Size(279, 48)
        Me.Txt_EmployerAddress.TabIndex = 33
        '
        'Tlp_Employer_Country
        '
        Me.Tlp_Employer_Country.AutoSize = True
        Me.Tlp_Employer_Country.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employer_Country.ColumnCount = 2
        Me.Tlp_Employer_Country.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employer_Country.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employer_Country.Controls.Add(Me.Lbl_Employer_Country, 0, 0)
        Me.Tlp_Employer_Country.Controls.Add(Me.Cmb_Employer_Country, 1, 0)
        Me.Tlp_Employer_Country.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employer_Country.Name = "Tlp_Employer_Country"
        Me.Tlp_Employer_Country.RowCount = 1
        Me.Tlp_Employer_Country.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employer_Country.TabIndex = 34
        '
        'Lbl_Employer_Country
        '
        Me.Lbl_Employer_Country.AutoSize = True
        Me.Lbl_Employer_Country.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employer_Country.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employer_Country.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employer_Country.Name = "Lbl_Employer_Country"
        Me.Lbl_Employer_Country.Text = "Country"
        '
        'Cmb_Employer_Country
        '
        Me.Cmb_Employer_Country.FormattingEnabled = True
        Me.Cmb_Employer_Country.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Employer_Country.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Employer_Country.Name = "Cmb_Employer_Country"
        Me.Cmb_Employer_Country.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Employer_Country.TabIndex = 35
        '
        'Tlp_Employer_Phone
        '
        Me.Tlp_Employer_Phone.AutoSize = True
        Me.Tlp_Employer_Phone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employer_Phone.ColumnCount = 2
        Me.Tlp_Employer_Phone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employer_Phone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employer_Phone.Controls.Add(Me.Lbl_Employer_Phone, 0, 0)
        Me.Tlp_Employer_Phone.Controls.Add(Me.Txt_Employer_Phone, 1, 0)
        Me.Tlp_Employer_Phone.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employer_Phone.Name = "Tlp_Employer_Phone"
        Me.Tlp_Employer_Phone.RowCount = 1
        Me.Tlp_Employer_Phone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employer_Phone.TabIndex = 36
        '
        'Lbl_Employer_Phone
        '
        Me.Lbl_Employer_Phone.AutoSize = True
        Me.Lbl_Employer_Phone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employer_Phone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employer_Phone.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employer_Phone.Name = "Lbl_Employer_Phone"
        Me.Lbl_Employer_Phone.Text = "Phone"
        '
        'Txt_Employer_Phone
        '
        Me.Txt_Employer_Phone.MaxLength = 249
        Me.Txt_Employer_Phone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Employer_Phone.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Employer_Phone.Name = "Txt_Employer_Phone"
        Me.Txt_Employer_Phone.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Employer_Phone.TabIndex = 37
        '
        'Tlp_Employer_Fax
        '
        Me.Tlp_Employer_Fax.AutoSize = True
        Me.Tlp_Employer_Fax.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employer_Fax.ColumnCount = 2
        Me.Tlp_Employer_Fax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employer_Fax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employer_Fax.Controls.Add(Me.Lbl_Employer_Fax, 0, 0)
        Me.Tlp_Employer_Fax.Controls.Add(Me.Txt_Employer_Fax, 1, 0)
        Me.Tlp_Employer_Fax.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employer_Fax.Name = "Tlp_Employer_Fax"
        Me.Tlp_Employer_Fax.RowCount = 1
        Me.Tlp_Employer_Fax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employer_Fax.TabIndex = 38
        '
        'Lbl_Employer_Fax
        '
        Me.Lbl_Employer_Fax.AutoSize = True
        Me.Lbl_Employer_Fax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employer_Fax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employer_Fax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employer_Fax.Name = "Lbl_Employer_Fax"
        Me.Lbl_Employer_Fax.Text = "Fax"
        '
        'Txt_Employer_Fax
        '
        Me.Txt_Employer_Fax.MaxLength = 249
        Me.Txt_Employer_Fax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Employer_Fax.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Employer_Fax.Name = "Txt_Employer_Fax"
        Me.Txt_Employer_Fax.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Employer_Fax.TabIndex = 39
        '
        'Lbl_Employer_Email
        '
        Me.Lbl_Employer_Email.AutoSize = True
        Me.Lbl_Employer_Email.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Lbl_Employer_Email.ColumnCount = 2
        Me.Lbl_Employer_Email.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Lbl_Employer_Email.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Lbl_Employer_Email.Controls.Add(Me.Lbl_NTN_No, 0, 0)
        Me.Lbl_Employer_Email.Controls.Add(Me.Txt_Employer_Email, 1, 0)
        Me.Lbl_Employer_Email.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_Employer_Email.Name = "Lbl_Employer_Email"
        Me.Lbl_Employer_Email.RowCount = 1
        Me.Lbl_Employer_Email.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Lbl_Employer_Email.TabIndex = 40
        '
        'Lbl_NTN_No
        '
        Me.Lbl_NTN_No.AutoSize = True
        Me.Lbl_NTN_No.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NTN_No.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NTN_No.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NTN_No.Name = "Lbl_NTN_No"
        Me.Lbl_NTN_No.Text = "Email"
        '
        'Txt_Employer_Email
        '
        Me.Txt_Employer_Email.MaxLength = 249
        Me.Txt_Employer_Email.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Employer_Email.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Employer_Email.Name = "Txt_Employer_Email"
        Me.Txt_Employer_Email.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Employer_Email.TabIndex = 41
        '
        'Tlp_Employer_Website
        '
        Me.Tlp_Employer_Website.AutoSize = True
        Me.Tlp_Employer_Website.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employer_Website.ColumnCount = 2
        Me.Tlp_Employer_Website.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employer_Website.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employer_Website.Controls.Add(Me.Lbl_Employer_Website, 0, 0)
        Me.Tlp_Employer_Website.Controls.Add(Me.Txt_Employer_Website, 1, 0)
        Me.Tlp_Employer_Website.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employer_Website.Name = "Tlp_Employer_Website"
        Me.Tlp_Employer_Website.RowCount = 1
        Me.Tlp_Employer_Website.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employer_Website.TabIndex = 42
        '
        'Lbl_Employer_Website
        '
        Me.Lbl_Employer_Website.AutoSize = True
        Me.Lbl_Employer_Website.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employer_Website.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employer_Website.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employer_Website.Name = "Lbl_Employer_Website"
        Me.Lbl_Employer_Website.Text = "Website"
        '
        'Txt_Employer_Website
        '
        Me.Txt_Employer_Website.MaxLength = 249
        Me.Txt_Employer_Website.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Employer_Website.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Employer_Website.Name = "Txt_Employer_Website"
        Me.Txt_Employer_Website.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Employer_Website.TabIndex = 43
        '
        'Flp_2
        '
        Me.Flp_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_2.AutoScroll = True
        Me.Flp_2.Controls.Add(Me.Tlp_EmployerType)
        Me.Flp_2.Controls.Add(Me.Tlp_Employer_Name)
        Me.Flp_2.Controls.Add(Me.Tlp_Employer_National_Id)
        Me.Flp_2.Controls.Add(Me.Tlp_EmployerAddress)
        Me.Flp_2.Controls.Add(Me.Tlp_Employer_Country)
        Me.Flp_2.Controls.Add(Me.Tlp_Employer_Phone)
        Me.Flp_2.Controls.Add(Me.Tlp_Employer_Fax)
        Me.Flp_2.Controls.Add(Me.Lbl_Employer_Email)
        Me.Flp_2.Controls.Add(Me.Tlp_Employer_Website)
        Me.Flp_2.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_2.Location = New System.Drawing.Point(3, 3)
        Me.Flp_2.Name = "Flp_2"
        Me.Flp_2.Size = New System.Drawing.Size(780, 460)
        Me.Flp_2.TabIndex = 44
        Me.Flp_2.WrapContents = True
        '
        'Tlp_Employment_Detail_Id
        '
        Me.Tlp_Employment_Detail_Id.AutoSize = True
        Me.Tlp_Employment_Detail_Id.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Employment_Detail_Id.ColumnCount = 2
        Me.Tlp_Employment_Detail_Id.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Employment_Detail_Id.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Employment_Detail_Id.Controls.Add(Me.Lbl_Employment_Detail_Id, 0, 0)
        Me.Tlp_Employment_Detail_Id.Controls.Add(Me.Txt_Employment_Detail_Id, 1, 0)
        Me.Tlp_Employment_Detail_Id.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Employment_Detail_Id.Name = "Tlp_Employment_Detail_Id"
        Me.Tlp_Employment_Detail_Id.RowCount = 1
        Me.Tlp_Employment_Detail_Id.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Employment_Detail_Id.TabIndex = 45
        '
        'Lbl_Employment_Detail_Id
        '
        Me.Lbl_Employment_Detail_Id.AutoSize = True
        Me.Lbl_Employment_Detail_Id.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Employment_Detail_Id.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Employment_Detail_Id.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Employment_Detail_Id.Name = "Lbl_Employment_Detail_Id"
        Me.Lbl_Employment_Detail_Id.Text = "Employment Detail Id"
        '
        'Txt_Employment_Detail_Id
        '
        Me.Txt_Employment_Detail_Id.MaxLength = 249
        Me.Txt_Employment_Detail_Id.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Employment_Detail_Id.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Employment_Detail_Id.Name = "Txt_Employment_Detail_Id"
        Me.Txt_Employment_Detail_Id.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Employment_Detail_Id.TabIndex = 46
        '
        'Tlp_employment_trade_category
        '
        Me.Tlp_employment_trade_category.AutoSize = True
        Me.Tlp_employment_trade_category.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_trade_category.ColumnCount = 2
        Me.Tlp_employment_trade_category.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_trade_category.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_trade_category.Controls.Add(Me.Lbl_employment_trade_category, 0, 0)
        Me.Tlp_employment_trade_category.Controls.Add(Me.Cmb_employment_trade_category, 1, 0)
        Me.Tlp_employment_trade_category.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_trade_category.Name = "Tlp_employment_trade_category"
        Me.Tlp_employment_trade_category.RowCount = 1
        Me.Tlp_employment_trade_category.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_trade_category.TabIndex = 47
        '
        'Lbl_employment_trade_category
        '
        Me.Lbl_employment_trade_category.AutoSize = True
        Me.Lbl_employment_trade_category.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_trade_category.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_trade_category.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_trade_category.Name = "Lbl_employment_trade_category"
        Me.Lbl_employment_trade_category.Text = "Trade Category"
        '
        'Cmb_employment_trade_category
        '
        Me.Cmb_employment_trade_category.FormattingEnabled = True
        Me.Cmb_employment_trade_category.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_employment_trade_category.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_employment_trade_category.Name = "Cmb_employment_trade_category"
        Me.Cmb_employment_trade_category.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_employment_trade_category.TabIndex = 48
        '
        'Tlp_employment_job_title
        '
        Me.Tlp_employment_job_title.AutoSize = True
        Me.Tlp_employment_job_title.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_job_title.ColumnCount = 2
        Me.Tlp_employment_job_title.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_job_title.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_job_title.Controls.Add(Me.Lbl_employment_job_title, 0, 0)
        Me.Tlp_employment_job_title.Controls.Add(Me.Txt_employment_job_title, 1, 0)
        Me.Tlp_employment_job_title.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_job_title.Name = "Tlp_employment_job_title"
        Me.Tlp_employment_job_title.RowCount = 1
        Me.Tlp_employment_job_title.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_job_title.TabIndex = 49
        '
        'Lbl_employment_job_title
        '
        Me.Lbl_employment_job_title.AutoSize = True
        Me.Lbl_employment_job_title.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_job_title.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_job_title.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_job_title.Name = "Lbl_employment_job_title"
        Me.Lbl_employment_job_title.Text = "Job Title"
        '
        'Txt_employment_job_title
        '
        Me.Txt_employment_job_title.MaxLength = 249
        Me.Txt_employment_job_title.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_job_title.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_job_title.Name = "Txt_employment_job_title"
        Me.Txt_employment_job_title.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_job_title.TabIndex = 50
        '
        'Tlp_employment_no_of_persons_requested
        '
        Me.Tlp_employment_no_of_persons_requested.AutoSize = True
        Me.Tlp_employment_no_of_persons_requested.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_no_of_persons_requested.ColumnCount = 2
        Me.Tlp_employment_no_of_persons_requested.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_no_of_persons_requested.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_no_of_persons_requested.Controls.Add(Me.Lbl_employment_no_of_persons_requested, 0, 0)
        Me.Tlp_employment_no_of_persons_requested.Controls.Add(Me.Txt_employment_no_of_persons_requested, 1, 0)
        Me.Tlp_employment_no_of_persons_requested.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_no_of_persons_requested.Name = "Tlp_employment_no_of_persons_requested"
        Me.Tlp_employment_no_of_persons_requested.RowCount = 1
        Me.Tlp_employment_no_of_persons_requested.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_no_of_persons_requested.TabIndex = 51
        '
        'Lbl_employment_no_of_persons_requested
        '
        Me.Lbl_employment_no_of_persons_requested.AutoSize = True
        Me.Lbl_employment_no_of_persons_requested.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_no_of_persons_requested.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_no_of_persons_requested.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_no_of_persons_requested.Name = "Lbl_employment_no_of_persons_requested"
        Me.Lbl_employment_no_of_persons_requested.Text = "Persons Requested"
        '
        'Txt_employment_no_of_persons_requested
        '
        Me.Txt_employment_no_of_persons_requested.MaxLength = 249
        Me.Txt_employment_no_of_persons_requested.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_no_of_persons_requested.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_no_of_persons_requested.Name = "Txt_employment_no_of_persons_requested"
        Me.Txt_employment_no_of_persons_requested.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_no_of_persons_requested.TabIndex = 52
        '
        'Tlp_employment_no_of_persons_granted
        '
        Me.Tlp_employment_no_of_persons_granted.AutoSize = True
        Me.Tlp_employment_no_of_persons_granted.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_no_of_persons_granted.ColumnCount = 2
        Me.Tlp_employment_no_of_persons_granted.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_no_of_persons_granted.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_no_of_persons_granted.Controls.Add(Me.Lbl_employment_no_of_persons_granted, 0, 0)
        Me.Tlp_employment_no_of_persons_granted.Controls.Add(Me.Txt_employment_no_of_persons_granted, 1, 0)
        Me.Tlp_employment_no_of_persons_granted.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_no_of_persons_granted.Name = "Tlp_employment_no_of_persons_granted"
        Me.Tlp_employment_no_of_persons_granted.RowCount = 1
        Me.Tlp_employment_no_of_persons_granted.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_no_of_persons_granted.TabIndex = 53
        '
        'Lbl_employment_no_of_persons_granted
        '
        Me.Lbl_employment_no_of_persons_granted.AutoSize = True
        Me.Lbl_employment_no_of_persons_granted.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_no_of_persons_granted.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_no_of_persons_granted.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_no_of_persons_granted.Name = "Lbl_employment_no_of_persons_granted"
        Me.Lbl_employment_no_of_persons_granted.Text = "Persons Granted"
        '
        'Txt_employment_no_of_persons_granted
        '
        Me.Txt_employment_no_of_persons_granted.MaxLength = 249
        Me.Txt_employment_no_of_persons_granted.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_no_of_persons_granted.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_no_of_persons_granted.Name = "Txt_employment_no_of_persons_granted"
        Me.Txt_employment_no_of_persons_granted.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_no_of_persons_granted.TabIndex = 54
        '
        'Tlp_employment_no_of_persons_registered
        '
        Me.Tlp_employment_no_of_persons_registered.AutoSize = True
        Me.Tlp_employment_no_of_persons_registered.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_no_of_persons_registered.ColumnCount = 2
        Me.Tlp_employment_no_of_persons_registered.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_no_of_persons_registered.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_no_of_persons_registered.Controls.Add(Me.Lbl_employment_no_of_persons_registered, 0, 0)
        Me.Tlp_employment_no_of_persons_registered.Controls.Add(Me.Txt_employment_no_of_persons_registered, 1, 0)
        Me.Tlp_employment_no_of_persons_registered.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_no_of_persons_registered.Name = "Tlp_employment_no_of_persons_registered"
        Me.Tlp_employment_no_of_persons_registered.RowCount = 1
        Me.Tlp_employment_no_of_persons_registered.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_no_of_persons_registered.TabIndex = 55
        '
        'Lbl_employment_no_of_persons_registered
        '
        Me.Lbl_employment_no_of_persons_registered.AutoSize = True
        Me.Lbl_employment_no_of_persons_registered.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_no_of_persons_registered.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_no_of_persons_registered.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_no_of_persons_registered.Name = "Lbl_employment_no_of_persons_registered"
        Me.Lbl_employment_no_of_persons_registered.Text = "Persons Registered"
        '
        'Txt_employment_no_of_persons_registered
        '
        Me.Txt_employment_no_of_persons_registered.MaxLength = 249
        Me.Txt_employment_no_of_persons_registered.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_no_of_persons_registered.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_no_of_persons_registered.Name = "Txt_employment_no_of_persons_registered"
        Me.Txt_employment_no_of_persons_registered.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_no_of_persons_registered.TabIndex = 56
        '
        'Tlp_employment_no_of_persons_reg_requests
        '
        Me.Tlp_employment_no_of_persons_reg_requests.AutoSize = True
        Me.Tlp_employment_no_of_persons_reg_requests.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_no_of_persons_reg_requests.ColumnCount = 2
        Me.Tlp_employment_no_of_persons_reg_requests.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_no_of_persons_reg_requests.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_no_of_persons_reg_requests.Controls.Add(Me.Lbl_employment_no_of_persons_reg_requests, 0, 0)
        Me.Tlp_employment_no_of_persons_reg_requests.Controls.Add(Me.Txt_employment_no_of_persons_reg_requests, 1, 0)
        Me.Tlp_employment_no_of_persons_reg_requests.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_no_of_persons_reg_requests.Name = "Tlp_employment_no_of_persons_reg_requests"
        Me.Tlp_employment_no_of_persons_reg_requests.RowCount = 1
        Me.Tlp_employment_no_of_persons_reg_requests.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_no_of_persons_reg_requests.TabIndex = 57
        '
        'Lbl_employment_no_of_persons_reg_requests
        '
        Me.Lbl_employment_no_of_persons_reg_requests.AutoSize = True
        Me.Lbl_employment_no_of_persons_reg_requests.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_no_of_persons_reg_requests.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_no_of_persons_reg_requests.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_no_of_persons_reg_requests.Name = "Lbl_employment_no_of_persons_reg_requests"
        Me.Lbl_employment_no_of_persons_reg_requests.Text = "Reg. Requests"
        '
        'Txt_employment_no_of_persons_reg_requests
        '
        Me.Txt_employment_no_of_persons_reg_requests.MaxLength = 249
        Me.Txt_employment_no_of_persons_reg_requests.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_no_of_persons_reg_requests.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_no_of_persons_reg_requests.Name = "Txt_employment_no_of_persons_reg_requests"
        Me.Txt_employment_no_of_persons_reg_requests.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_no_of_persons_reg_requests.TabIndex = 58
        '
        'Tlp_employment_contract_period
        '
        Me.Tlp_employment_contract_period.AutoSize = True
        Me.Tlp_employment_contract_period.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_contract_period.ColumnCount = 2
        Me.Tlp_employment_contract_period.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_contract_period.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_contract_period.Controls.Add(Me.Lbl_employment_contract_period, 0, 0)
        Me.Tlp_employment_contract_period.Controls.Add(Me.Txt_employment_contract_period, 1, 0)
        Me.Tlp_employment_contract_period.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_contract_period.Name = "Tlp_employment_contract_period"
        Me.Tlp_employment_contract_period.RowCount = 1
        Me.Tlp_employment_contract_period.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_contract_period.TabIndex = 59
        '
        'Lbl_employment_contract_period
        '
        Me.Lbl_employment_contract_period.AutoSize = True
        Me.Lbl_employment_contract_period.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_contract_period.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_contract_period.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_contract_period.Name = "Lbl_employment_contract_period"
        Me.Lbl_employment_contract_period.Text = "Contract Period"
        '
        'Txt_employment_contract_period
        '
        Me.Txt_employment_contract_period.MaxLength = 249
        Me.Txt_employment_contract_period.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_contract_period.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_contract_period.Name = "Txt_employment_contract_period"
        Me.Txt_employment_contract_period.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_contract_period.TabIndex = 60
        '
        'Tlp_employment_overtime
        '
        Me.Tlp_employment_overtime.AutoSize = True
        Me.Tlp_employment_overtime.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_overtime.ColumnCount = 2
        Me.Tlp_employment_overtime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_overtime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_overtime.Controls.Add(Me.Lbl_employment_overtime, 0, 0)
        Me.Tlp_employment_overtime.Controls.Add(Me.Txt_employment_overtime, 1, 0)
        Me.Tlp_employment_overtime.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_overtime.Name = "Tlp_employment_overtime"
        Me.Tlp_employment_overtime.RowCount = 1
        Me.Tlp_employment_overtime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_overtime.TabIndex = 61
        '
        'Lbl_employment_overtime
        '
        Me.Lbl_employment_overtime.AutoSize = True
        Me.Lbl_employment_overtime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_overtime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_overtime.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_overtime.Name = "Lbl_employment_overtime"
        Me.Lbl_employment_overtime.Text = "Overtime"
        '
        'Txt_employment_overtime
        '
        Me.Txt_employment_overtime.MaxLength = 249
        Me.Txt_employment_overtime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_overtime.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_overtime.Name = "Txt_employment_overtime"
        Me.Txt_employment_overtime.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_overtime.TabIndex = 62
        '
        'Tlp_employment_salary
        '
        Me.Tlp_employment_salary.AutoSize = True
        Me.Tlp_employment_salary.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_salary.ColumnCount = 2
        Me.Tlp_employment_salary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_salary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_salary.Controls.Add(Me.Lbl_employment_salary, 0, 0)
        Me.Tlp_employment_salary.Controls.Add(Me.Txt_employment_salary, 1, 0)
        Me.Tlp_employment_salary.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_salary.Name = "Tlp_employment_salary"
        Me.Tlp_employment_salary.RowCount = 1
        Me.Tlp_employment_salary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_salary.TabIndex = 63
        '
        'Lbl_employment_salary
        '
        Me.Lbl_employment_salary.AutoSize = True
        Me.Lbl_employment_salary.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_salary.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_salary.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_salary.Name = "Lbl_employment_salary"
        Me.Lbl_employment_salary.Text = "Salary"
        '
        'Txt_employment_salary
        '
        Me.Txt_employment_salary.MaxLength = 249
        Me.Txt_employment_salary.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_salary.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_salary.Name = "Txt_employment_salary"
        Me.Txt_employment_salary.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_salary.TabIndex = 64
        '
        'Tlp_employment_working_hours
        '
        Me.Tlp_employment_working_hours.AutoSize = True
        Me.Tlp_employment_working_hours.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_working_hours.ColumnCount = 2
        Me.Tlp_employment_working_hours.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_working_hours.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_working_hours.Controls.Add(Me.Lbl_employment_working_hours, 0, 0)
        Me.Tlp_employment_working_hours.Controls.Add(Me.Txt_employment_working_hours, 1, 0)
        Me.Tlp_employment_working_hours.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_working_hours.Name = "Tlp_employment_working_hours"
        Me.Tlp_employment_working_hours.RowCount = 1
        Me.Tlp_employment_working_hours.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_working_hours.TabIndex = 65
        '
        'Lbl_employment_working_hours
        '
        Me.Lbl_employment_working_hours.AutoSize = True
        Me.Lbl_employment_working_hours.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_working_hours.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_working_hours.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_working_hours.Name = "Lbl_employment_working_hours"
        Me.Lbl_employment_working_hours.Text = "Working Hours"
        '
        'Txt_employment_working_hours
        '
        Me.Txt_employment_working_hours.MaxLength = 249
        Me.Txt_employment_working_hours.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_employment_working_hours.Location = New System.Drawing.Point(104, 3)
        Me.Txt_employment_working_hours.Name = "Txt_employment_working_hours"
        Me.Txt_employment_working_hours.Size = New System.Drawing.Size(279, 22)
        Me.Txt_employment_working_hours.TabIndex = 66
        '
        'Tlp_employment_place_of_duty
        '
        Me.Tlp_employment_place_of_duty.AutoSize = True
        Me.Tlp_employment_place_of_duty.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_employment_place_of_duty.ColumnCount = 2
        Me.Tlp_employment_place_of_duty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_employment_place_of_duty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_employment_place_of_duty.Controls.Add(Me.Lbl_employment_place_of_duty, 0, 0)
        Me.Tlp_employment_place_of_duty.Controls.Add(Me.Cmb_employment_place_of_duty, 1, 0)
        Me.Tlp_employment_place_of_duty.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_employment_place_of_duty.Name = "Tlp_employment_place_of_duty"
        Me.Tlp_employment_place_of_duty.RowCount = 1
        Me.Tlp_employment_place_of_duty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_employment_place_of_duty.TabIndex = 67
        '
        'Lbl_employment_place_of_duty
        '
        Me.Lbl_employment_place_of_duty.AutoSize = True
        Me.Lbl_employment_place_of_duty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_employment_place_of_duty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_employment_place_of_duty.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_employment_place_of_duty.Name = "Lbl_employment_place_of_duty"
        Me.Lbl_employment_place_of_duty.Text = "Place of Duty"
        '
        'Cmb_employment_place_of_duty
        '
        Me.Cmb_employment_place_of_duty.FormattingEnabled = True
        Me.Cmb_employment_place_of_duty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_employment_place_of_duty.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_employment_place_of_duty.Name = "Cmb_employment_place_of_duty"
        Me.Cmb_employment_place_of_duty.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_employment_place_of_duty.TabIndex = 68
        '
        'Flp_3
        '
        Me.Flp_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_3.AutoScroll = True
        Me.Flp_3.Controls.Add(Me.Tlp_Employment_Detail_Id)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_trade_category)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_job_title)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_no_of_persons_requested)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_no_of_persons_granted)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_no_of_persons_registered)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_no_of_persons_reg_requests)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_contract_period)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_overtime)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_salary)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_working_hours)
        Me.Flp_3.Controls.Add(Me.Tlp_employment_place_of_duty)
        Me.Flp_3.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_3.Location = New System.Drawing.Point(3, 3)
        Me.Flp_3.Name = "Flp_3"
        Me.Flp_3.Size = New System.Drawing.Size(780, 460)
        Me.Flp_3.TabIndex = 69
        Me.Flp_3.WrapContents = True
        '
        'Tlp_benefits_accomodation
        '
        Me.Tlp_benefits_accomodation.AutoSize = True
        Me.Tlp_benefits_accomodation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_benefits_accomodation.ColumnCount = 3
        Me.Tlp_benefits_accomodation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_benefits_accomodation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_benefits_accomodation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_benefits_accomodation.Controls.Add(Me.Lbl_benefits_accomodation, 0, 0)
        Me.Tlp_benefits_accomodation.Controls.Add(Me.Cmb_benefits_accomodation, 1, 0)
        Me.Tlp_benefits_accomodation.Controls.Add(Me.txt_benefits_accomodation, 2, 0)
        Me.Tlp_benefits_accomodation.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_benefits_accomodation.Name = "Tlp_benefits_accomodation"
        Me.Tlp_benefits_accomodation.RowCount = 1
        Me.Tlp_benefits_accomodation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_benefits_accomodation.TabIndex = 70
        '
        'Lbl_benefits_accomodation
        '
        Me.Lbl_benefits_accomodation.AutoSize = True
        Me.Lbl_benefits_accomodation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_benefits_accomodation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_benefits_accomodation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_benefits_accomodation.Name = "Lbl_benefits_accomodation"
        Me.Lbl_benefits_accomodation.Text = "Accommodation"
        '
        'Cmb_benefits_accomodation
        '
        Me.Cmb_benefits_accomodation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_benefits_accomodation.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_benefits_accomodation.FormattingEnabled = True
        Me.Cmb_benefits_accomodation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_benefits_accomodation.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_benefits_accomodation.Name = "Cmb_benefits_accomodation"
        Me.Cmb_benefits_accomodation.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_benefits_accomodation.TabIndex = 71
        '
        'txt_benefits_accomodation
        '
        Me.txt_benefits_accomodation.MaxLength = 249
        Me.txt_benefits_accomodation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_benefits_accomodation.Location = New System.Drawing.Point(104, 3)
        Me.txt_benefits_accomodation.Name = "txt_benefits_accomodation"
        Me.txt_benefits_accomodation.Size = New System.Drawing.Size(279, 22)
        Me.txt_benefits_accomodation.TabIndex = 72
        '
        'Tlp_benefits_freefood
        '
        Me.Tlp_benefits_freefood.AutoSize = True
        Me.Tlp_benefits_freefood.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_benefits_freefood.ColumnCount = 3
        Me.Tlp_benefits_freefood.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_benefits_freefood.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_benefits_freefood.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_benefits_freefood.Controls.Add(Me.Lbl_benefits_freefood, 0, 0)
        Me.Tlp_benefits_freefood.Controls.Add(Me.Cmb_benefits_freefood, 1, 0)
        Me.Tlp_benefits_freefood.Controls.Add(Me.txt_benefits_freefood, 2, 0)
        Me.Tlp_benefits_freefood.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_benefits_freefood.Name = "Tlp_benefits_freefood"
        Me.Tlp_benefits_freefood.RowCount = 1
        Me.Tlp_benefits_freefood.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_benefits_freefood.TabIndex = 73
        '
        'Lbl_benefits_freefood
        '
        Me.Lbl_benefits_freefood.AutoSize = True
        Me.Lbl_benefits_freefood.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_benefits_freefood.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_benefits_freefood.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_benefits_freefood.Name = "Lbl_benefits_freefood"
        Me.Lbl_benefits_freefood.Text = "Free Food"
        '
        'Cmb_benefits_freefood
        '
        Me.Cmb_benefits_freefood.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_benefits_freefood.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_benefits_freefood.FormattingEnabled = True
        Me.Cmb_benefits_freefood.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_benefits_freefood.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_benefits_freefood.Name = "Cmb_benefits_freefood"
        Me.Cmb_benefits_freefood.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_benefits_freefood.TabIndex = 74
        '
        'txt_benefits_freefood
        '
        Me.txt_benefits_freefood.MaxLength = 249
        Me.txt_benefits_freefood.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_benefits_freefood.Location = New System.Drawing.Point(104, 3)
        Me.txt_benefits_freefood.Name = "txt_benefits_freefood"
        Me.txt_benefits_freefood.Size = New System.Drawing.Size(279, 22)
        Me.txt_benefits_freefood.TabIndex = 75
        '
        'Tlp_benefits_freeticket
        '
        Me.Tlp_benefits_freeticket.AutoSize = True
        Me.Tlp_benefits_freeticket.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_benefits_freeticket.ColumnCount = 3
        Me.Tlp_benefits_freeticket.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_benefits_freeticket.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_benefits_freeticket.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_benefits_freeticket.Controls.Add(Me.Lbl_benefits_freeticket, 0, 0)
        Me.Tlp_benefits_freeticket.Controls.Add(Me.Cmb_benefits_freeticket, 1, 0)
        Me.Tlp_benefits_freeticket.Controls.Add(Me.Txt_benefits_freeticket, 2, 0)
        Me.Tlp_benefits_freeticket.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_benefits_freeticket.Name = "Tlp_benefits_freeticket"
        Me.Tlp_benefits_freeticket.RowCount = 1
        Me.Tlp_benefits_freeticket.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_benefits_freeticket.TabIndex = 76
        '
        'Lbl_benefits_freeticket
        '
        Me.Lbl_benefits_freeticket.AutoSize = True
        Me.Lbl_benefits_freeticket.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_benefits_freeticket.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_benefits_freeticket.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_benefits_freeticket.Name = "Lbl_benefits_freeticket"
        Me.Lbl_benefits_freeticket.Text = "Free Ticket"
        '
        'Cmb_benefits_freeticket
        '
        Me.Cmb_benefits_freeticket.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_benefits_freeticket.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_benefits_freeticket.FormattingEnabled = True
        Me.Cmb_benefits_freeticket.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_benefits_freeticket.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_benefits_freeticket.Name = "Cmb_benefits_freeticket"
        Me.Cmb_benefits_freeticket.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_benefits_freeticket.TabIndex = 77
        '
        'Txt_benefits_freeticket
        '
        Me.Txt_benefits_freeticket.MaxLength = 249
        Me.Txt_benefits_freeticket.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_benefits_freeticket.Location = New System.Drawing.Point(104, 3)
        Me.Txt_benefits_freeticket.Name = "Txt_benefits_freeticket"
        Me.Txt_benefits_freeticket.Size = New System.Drawing.Size(279, 22)
        Me.Txt_benefits_freeticket.TabIndex = 78
        '
        'Tlp_benefits_freemedical
        '
        Me.Tlp_benefits_freemedical.AutoSize = True
        Me.Tlp_benefits_freemedical.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_benefits_freemedical.ColumnCount = 3
        Me.Tlp_benefits_freemedical.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_benefits_freemedical.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_benefits_freemedical.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_benefits_freemedical.Controls.Add(Me.Lbl_benefits_freemedical, 0, 0)
        Me.Tlp_benefits_freemedical.Controls.Add(Me.Cmb_benefits_freemedical, 1, 0)
        Me.Tlp_benefits_freemedical.Controls.Add(Me.Txt_benefits_freemedical, 2, 0)
        Me.Tlp_benefits_freemedical.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_benefits_freemedical.Name = "Tlp_benefits_freemedical"
        Me.Tlp_benefits_freemedical.RowCount = 1
        Me.Tlp_benefits_freemedical.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_benefits_freemedical.TabIndex = 79
        '
        'Lbl_benefits_freemedical
        '
        Me.Lbl_benefits_freemedical.AutoSize = True
        Me.Lbl_benefits_freemedical.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_benefits_freemedical.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_benefits_freemedical.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_benefits_freemedical.Name = "Lbl_benefits_freemedical"
        Me.Lbl_benefits_freemedical.Text = "Free Medical"
        '
        'Cmb_benefits_freemedical
        '
        Me.Cmb_benefits_freemedical.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_benefits_freemedical.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_benefits_freemedical.FormattingEnabled = True
        Me.Cmb_benefits_freemedical.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_benefits_freemedical.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_benefits_freemedical.Name = "Cmb_benefits_freemedical"
        Me.Cmb_benefits_freemedical.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_benefits_freemedical.TabIndex = 80
        '
        'Txt_benefits_freemedical
        '
        Me.Txt_benefits_freemedical.MaxLength = 249
        Me.Txt_benefits_freemedical.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_benefits_freemedical.Location = New System.Drawing.Point(104, 3)
        Me.Txt_benefits_freemedical.Name = "Txt_benefits_freemedical"
        Me.Txt_benefits_freemedical.Size = New System.Drawing.Size(279, 22)
        Me.Txt_benefits_freemedical.TabIndex = 81
        '
        'Tlp_benefits_healthinsurance
        '
        Me.Tlp_benefits_healthinsurance.AutoSize = True
        Me.Tlp_benefits_healthinsurance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_benefits_healthinsurance.ColumnCount = 3
        Me.Tlp_benefits_healthinsurance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_benefits_healthinsurance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_benefits_healthinsurance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_benefits_healthinsurance.Controls.Add(Me.Lbl_benefits_healthinsurance, 0, 0)
        Me.Tlp_benefits_healthinsurance.Controls.Add(Me.Cmb_benefits_healthinsurance, 1, 0)
        Me.Tlp_benefits_healthinsurance.Controls.Add(Me.Txt_benefits_healthinsurance, 2, 0)
        Me.Tlp_benefits_healthinsurance.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_benefits_healthinsurance.Name = "Tlp_benefits_healthinsurance"
        Me.Tlp_benefits_healthinsurance.RowCount = 1
        Me.Tlp_benefits_healthinsurance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_benefits_healthinsurance.TabIndex = 82
        '
        'Lbl_benefits_healthinsurance
        '
        Me.Lbl_benefits_healthinsurance.AutoSize = True
        Me.Lbl_benefits_healthinsurance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_benefits_healthinsurance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_benefits_healthinsurance.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_benefits_healthinsurance.Name = "Lbl_benefits_healthinsurance"
        Me.Lbl_benefits_healthinsurance.Text = "Health Insurance"
        '
        'Cmb_benefits_healthinsurance
        '
        Me.Cmb_benefits_healthinsurance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_benefits_healthinsurance.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_benefits_healthinsurance.FormattingEnabled = True
        Me.Cmb_benefits_healthinsurance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_benefits_healthinsurance.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_benefits_healthinsurance.Name = "Cmb_benefits_healthinsurance"
        Me.Cmb_benefits_healthinsurance.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_benefits_healthinsurance.TabIndex = 83
        '
        'Txt_benefits_healthinsurance
        '
        Me.Txt_benefits_healthinsurance.MaxLength = 249
        Me.Txt_benefits_healthinsurance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_benefits_healthinsurance.Location = New System.Drawing.Point(104, 3)
        Me.Txt_benefits_healthinsurance.Name = "Txt_benefits_healthinsurance"
        Me.Txt_benefits_healthinsurance.Size = New System.Drawing.Size(279, 22)
        Me.Txt_benefits_healthinsurance.TabIndex = 84
        '
        'Tlp_benefits_transportation
        '
        Me.Tlp_benefits_transportation.AutoSize = True
        Me.Tlp_benefits_transportation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_benefits_transportation.ColumnCount = 3
        Me.Tlp_benefits_transportation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_benefits_transportation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_benefits_transportation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_benefits_transportation.Controls.Add(Me.Lbl_benefits_transportation, 0, 0)
        Me.Tlp_benefits_transportation.Controls.Add(Me.Cmb_benefits_transportation, 1, 0)
        Me.Tlp_benefits_transportation.Controls.Add(Me.txt_benefits_transportation, 2, 0)
        Me.Tlp_benefits_transportation.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_benefits_transportation.Name = "Tlp_benefits_transportation"
        Me.Tlp_benefits_transportation.RowCount = 1
        Me.Tlp_benefits_transportation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_benefits_transportation.TabIndex = 85
        '
        'Lbl_benefits_transportation
        '
        Me.Lbl_benefits_transportation.AutoSize = True
        Me.Lbl_benefits_transportation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_benefits_transportation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_benefits_transportation.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_benefits_transportation.Name = "Lbl_benefits_transportation"
        Me.Lbl_benefits_transportation.Text = "Transportation"
        '
        'Cmb_benefits_transportation
        '
        Me.Cmb_benefits_transportation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_benefits_transportation.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_benefits_transportation.FormattingEnabled = True
        Me.Cmb_benefits_transportation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_benefits_transportation.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_benefits_transportation.Name = "Cmb_benefits_transportation"
        Me.Cmb_benefits_transportation.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_benefits_transportation.TabIndex = 86
        '
        'txt_benefits_transportation
        '
        Me.txt_benefits_transportation.MaxLength = 249
        Me.txt_benefits_transportation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_benefits_transportation.Location = New System.Drawing.Point(104, 3)
        Me.txt_benefits_transportation.Name = "txt_benefits_transportation"
        Me.txt_benefits_transportation.Size = New System.Drawing.Size(279, 22)
        Me.txt_benefits_transportation.TabIndex = 87
        '
        'Tlp_benefits_others
        '
        Me.Tlp_benefits_others.AutoSize = True
        Me.Tlp_benefits_others.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_benefits_others.ColumnCount = 3
        Me.Tlp_benefits_others.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_benefits_others.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_benefits_others.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.Tlp_benefits_others.Controls.Add(Me.Lbl_benefits_others, 0, 0)
        Me.Tlp_benefits_others.Controls.Add(Me.Cmb_benefits_others, 1, 0)
        Me.Tlp_benefits_others.Controls.Add(Me.Txt_benefits_others, 2, 0)
        Me.Tlp_benefits_others.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_benefits_others.Name = "Tlp_benefits_others"
        Me.Tlp_benefits_others.RowCount = 1
        Me.Tlp_benefits_others.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_benefits_others.TabIndex = 88
        '
        'Lbl_benefits_others
        '
        Me.Lbl_benefits_others.AutoSize = True
        Me.Lbl_benefits_others.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_benefits_others.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_benefits_others.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_benefits_others.Name = "Lbl_benefits_others"
        Me.Lbl_benefits_others.Text = "Others"
        '
        'Cmb_benefits_others
        '
        Me.Cmb_benefits_others.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_benefits_others.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_benefits_others.FormattingEnabled = True
        Me.Cmb_benefits_others.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_benefits_others.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_benefits_others.Name = "Cmb_benefits_others"
        Me.Cmb_benefits_others.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_benefits_others.TabIndex = 89
        '
        'Txt_benefits_others
        '
        Me.Txt_benefits_others.MaxLength = 249
        Me.Txt_benefits_others.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_benefits_others.Location = New System.Drawing.Point(104, 3)
        Me.Txt_benefits_others.Name = "Txt_benefits_others"
        Me.Txt_benefits_others.Size = New System.Drawing.Size(279, 22)
        Me.Txt_benefits_others.TabIndex = 90
        '
        'Flp_4
        '
        Me.Flp_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_4.AutoScroll = True
        Me.Flp_4.Controls.Add(Me.Tlp_benefits_accomodation)
        Me.Flp_4.Controls.Add(Me.Tlp_benefits_freefood)
        Me.Flp_4.Controls.Add(Me.Tlp_benefits_freeticket)
        Me.Flp_4.Controls.Add(Me.Tlp_benefits_freemedical)
        Me.Flp_4.Controls.Add(Me.Tlp_benefits_healthinsurance)
        Me.Flp_4.Controls.Add(Me.Tlp_benefits_transportation)
        Me.Flp_4.Controls.Add(Me.Tlp_benefits_others)
        Me.Flp_4.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_4.Location = New System.Drawing.Point(3, 3)
        Me.Flp_4.Name = "Flp_4"
        Me.Flp_4.Size = New System.Drawing.Size(780, 460)
        Me.Flp_4.TabIndex = 91
        Me.Flp_4.WrapContents = True
        '
        'Tlp_Demand_UnSkilled
        '
        Me.Tlp_Demand_UnSkilled.AutoSize = True
        Me.Tlp_Demand_UnSkilled.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Demand_UnSkilled.ColumnCount = 2
        Me.Tlp_Demand_UnSkilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Demand_UnSkilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Demand_UnSkilled.Controls.Add(Me.Lbl_Demand_UnSkilled, 0, 0)
        Me.Tlp_Demand_UnSkilled.Controls.Add(Me.Txt_Demand_UnSkilled, 1, 0)
        Me.Tlp_Demand_UnSkilled.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Demand_UnSkilled.Name = "Tlp_Demand_UnSkilled"
        Me.Tlp_Demand_UnSkilled.RowCount = 1
        Me.Tlp_Demand_UnSkilled.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Demand_UnSkilled.TabIndex = 92
        '
        'Lbl_Demand_UnSkilled
        '
        Me.Lbl_Demand_UnSkilled.AutoSize = True
        Me.Lbl_Demand_UnSkilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Demand_UnSkilled.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Demand_UnSkilled.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Demand_UnSkilled.Name = "Lbl_Demand_UnSkilled"
        Me.Lbl_Demand_UnSkilled.Text = "Unskilled"
        '
        'Txt_Demand_UnSkilled
        '
        Me.Txt_Demand_UnSkilled.MaxLength = 249
        Me.Txt_Demand_UnSkilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Demand_UnSkilled.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Demand_UnSkilled.Name = "Txt_Demand_UnSkilled"
        Me.Txt_Demand_UnSkilled.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Demand_UnSkilled.TabIndex = 93
        '
        'Tlp_Demand_SemiSkilled
        '
        Me.Tlp_Demand_SemiSkilled.AutoSize = True
        Me.Tlp_Demand_SemiSkilled.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Demand_SemiSkilled.ColumnCount = 2
        Me.Tlp_Demand_SemiSkilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Demand_SemiSkilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Demand_SemiSkilled.Controls.Add(Me.Lbl_Demand_SemiSkilled, 0, 0)
        Me.Tlp_Demand_SemiSkilled.Controls.Add(Me.Txt_Demand_SemiSkilled, 1, 0)
        Me.Tlp_Demand_SemiSkilled.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Demand_SemiSkilled.Name = "Tlp_Demand_SemiSkilled"
        Me.Tlp_Demand_SemiSkilled.RowCount = 1
        Me.Tlp_Demand_SemiSkilled.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Demand_SemiSkilled.TabIndex = 94
        '
        'Lbl_Demand_SemiSkilled
        '
        Me.Lbl_Demand_SemiSkilled.AutoSize = True
        Me.Lbl_Demand_SemiSkilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Demand_SemiSkilled.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Demand_SemiSkilled.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Demand_SemiSkilled.Name = "Lbl_Demand_SemiSkilled"
        Me.Lbl_Demand_SemiSkilled.Text = "Semi-skilled"
        '
        'Txt_Demand_SemiSkilled
        '
        Me.Txt_Demand_SemiSkilled.MaxLength = 249
        Me.Txt_Demand_SemiSkilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Demand_SemiSkilled.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Demand_SemiSkilled.Name = "Txt_Demand_SemiSkilled"
        Me.Txt_Demand_SemiSkilled.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Demand_SemiSkilled.TabIndex = 95
        '
        'Tlp_Demand_Skilled
        '
        Me.Tlp_Demand_Skilled.AutoSize = True
        Me.Tlp_Demand_Skilled.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Demand_Skilled.ColumnCount = 2
        Me.Tlp_Demand_Skilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Demand_Skilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Demand_Skilled.Controls.Add(Me.Lbl_Demand_Skilled, 0, 0)
        Me.Tlp_Demand_Skilled.Controls.Add(Me.Txt_Demand_Skilled, 1, 0)
        Me.Tlp_Demand_Skilled.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Demand_Skilled.Name = "Tlp_Demand_Skilled"
        Me.Tlp_Demand_Skilled.RowCount = 1
        Me.Tlp_Demand_Skilled.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Demand_Skilled.TabIndex = 96
        '
        'Lbl_Demand_Skilled
        '
        Me.Lbl_Demand_Skilled.AutoSize = True
        Me.Lbl_Demand_Skilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Demand_Skilled.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Demand_Skilled.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Demand_Skilled.Name = "Lbl_Demand_Skilled"
        Me.Lbl_Demand_Skilled.Text = "Skilled"
        '
        'Txt_Demand_Skilled
        '
        Me.Txt_Demand_Skilled.MaxLength = 249
        Me.Txt_Demand_Skilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Demand_Skilled.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Demand_Skilled.Name = "Txt_Demand_Skilled"
        Me.Txt_Demand_Skilled.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Demand_Skilled.TabIndex = 97
        '
        'Tlp_Demand_HighlySkilled
        '
        Me.Tlp_Demand_HighlySkilled.AutoSize = True
        Me.Tlp_Demand_HighlySkilled.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Demand_HighlySkilled.ColumnCount = 2
        Me.Tlp_Demand_HighlySkilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Demand_HighlySkilled.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Demand_HighlySkilled.Controls.Add(Me.Lbl_Demand_HighlySkilled, 0, 0)
        Me.Tlp_Demand_HighlySkilled.Controls.Add(Me.Txt_Demand_HighlySkilled, 1, 0)
        Me.Tlp_Demand_HighlySkilled.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Demand_HighlySkilled.Name = "Tlp_Demand_HighlySkilled"
        Me.Tlp_Demand_HighlySkilled.RowCount = 1
        Me.Tlp_Demand_HighlySkilled.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Demand_HighlySkilled.TabIndex = 98
        '
        'Lbl_Demand_HighlySkilled
        '
        Me.Lbl_Demand_HighlySkilled.AutoSize = True
        Me.Lbl_Demand_HighlySkilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Demand_HighlySkilled.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Demand_HighlySkilled.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Demand_HighlySkilled.Name = "Lbl_Demand_HighlySkilled"
        Me.Lbl_Demand_HighlySkilled.Text = "Highly Skilled"
        '
        'Txt_Demand_HighlySkilled
        '
        Me.Txt_Demand_HighlySkilled.MaxLength = 249
        Me.Txt_Demand_HighlySkilled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Demand_HighlySkilled.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Demand_HighlySkilled.Name = "Txt_Demand_HighlySkilled"
        Me.Txt_Demand_HighlySkilled.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Demand_HighlySkilled.TabIndex = 99
        '
        'Tlp_Demand_HighlyQualified
        '
        Me.Tlp_Demand_HighlyQualified.AutoSize = True
        Me.Tlp_Demand_HighlyQualified.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Demand_HighlyQualified.ColumnCount = 2
        Me.Tlp_Demand_HighlyQualified.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Demand_HighlyQualified.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Demand_HighlyQualified.Controls.Add(Me.Lbl_Demand_HighlyQualified, 0, 0)
        Me.Tlp_Demand_HighlyQualified.Controls.Add(Me.Txt_Demand_HighlyQualified, 1, 0)
        Me.Tlp_Demand_HighlyQualified.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Demand_HighlyQualified.Name = "Tlp_Demand_HighlyQualified"
        Me.Tlp_Demand_HighlyQualified.RowCount = 1
        Me.Tlp_Demand_HighlyQualified.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Demand_HighlyQualified.TabIndex = 100
        '
        'Lbl_Demand_HighlyQualified
        '
        Me.Lbl_Demand_HighlyQualified.AutoSize = True
        Me.Lbl_Demand_HighlyQualified.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Demand_HighlyQualified.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Demand_HighlyQualified.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Demand_HighlyQualified.Name = "Lbl_Demand_HighlyQualified"
        Me.Lbl_Demand_HighlyQualified.Text = "Highly Qualified"
        '
        'Txt_Demand_HighlyQualified
        '
        Me.Txt_Demand_HighlyQualified.MaxLength = 249
        Me.Txt_Demand_HighlyQualified.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Demand_HighlyQualified.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Demand_HighlyQualified.Name = "Txt_Demand_HighlyQualified"
        Me.Txt_Demand_HighlyQualified.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Demand_HighlyQualified.TabIndex = 101
        '
        'Flp_5
        '
        Me.Flp_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flp_5.AutoScroll = True
        Me.Flp_5.Controls.Add(Me.Tlp_Demand_UnSkilled)
        Me.Flp_5.Controls.Add(Me.Tlp_Demand_SemiSkilled)
        Me.Flp_5.Controls.Add(Me.Tlp_Demand_Skilled)
        Me.Flp_5.Controls.Add(Me.Tlp_Demand_HighlySkilled)
        Me.Flp_5.Controls.Add(Me.Tlp_Demand_HighlyQualified)
        Me.Flp_5.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_5.Location = New System.Drawing.Point(3, 3)
        Me.Flp_5.Name = "Flp_5"
        Me.Flp_5.Size = New System.Drawing.Size(780, 460)
        Me.Flp_5.TabIndex = 102
        Me.Flp_5.WrapContents = True
        '
        'Tlp_Q1
        '
        Me.Tlp_Q1.AutoSize = True
        Me.Tlp_Q1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q1.ColumnCount = 2
        Me.Tlp_Q1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q1.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp_Q1.Controls.Add(Me.Cmb_Q1, 1, 0)
        Me.Tlp_Q1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q1.Name = "Tlp_Q1"
        Me.Tlp_Q1.RowCount = 1
        Me.Tlp_Q1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q1.TabIndex = 103
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Checklist item 1"
        '
        'Cmb_Q1
        '
        Me.Cmb_Q1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q1.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q1.FormattingEnabled = True
        Me.Cmb_Q1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q1.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q1.Name = "Cmb_Q1"
        Me.Cmb_Q1.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q1.TabIndex = 104
        '
        'Tlp_Q2
        '
        Me.Tlp_Q2.AutoSize = True
        Me.Tlp_Q2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q2.ColumnCount = 2
        Me.Tlp_Q2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q2.Controls.Add(Me.Label3, 0, 0)
        Me.Tlp_Q2.Controls.Add(Me.Cmb_Q2, 1, 0)
        Me.Tlp_Q2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q2.Name = "Tlp_Q2"
        Me.Tlp_Q2.RowCount = 1
        Me.Tlp_Q2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q2.TabIndex = 105
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Checklist item 2"
        '
        'Cmb_Q2
        '
        Me.Cmb_Q2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q2.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q2.FormattingEnabled = True
        Me.Cmb_Q2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q2.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q2.Name = "Cmb_Q2"
        Me.Cmb_Q2.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q2.TabIndex = 106
        '
        'Tlp_Q3
        '
        Me.Tlp_Q3.AutoSize = True
        Me.Tlp_Q3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q3.ColumnCount = 2
        Me.Tlp_Q3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q3.Controls.Add(Me.Label7, 0, 0)
        Me.Tlp_Q3.Controls.Add(Me.Cmb_Q3, 1, 0)
        Me.Tlp_Q3.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q3.Name = "Tlp_Q3"
        Me.Tlp_Q3.RowCount = 1
        Me.Tlp_Q3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q3.TabIndex = 107
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Checklist item 3"
        '
        'Cmb_Q3
        '
        Me.Cmb_Q3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q3.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q3.FormattingEnabled = True
        Me.Cmb_Q3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q3.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q3.Name = "Cmb_Q3"
        Me.Cmb_Q3.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q3.TabIndex = 108
        '
        'Tlp_Q4
        '
        Me.Tlp_Q4.AutoSize = True
        Me.Tlp_Q4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q4.ColumnCount = 2
        Me.Tlp_Q4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q4.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_Q4.Controls.Add(Me.Cmb_Q4, 1, 0)
        Me.Tlp_Q4.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q4.Name = "Tlp_Q4"
        Me.Tlp_Q4.RowCount = 1
        Me.Tlp_Q4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q4.TabIndex = 109
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Checklist item 4"
        '
        'Cmb_Q4
        '
        Me.Cmb_Q4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q4.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q4.FormattingEnabled = True
        Me.Cmb_Q4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q4.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q4.Name = "Cmb_Q4"
        Me.Cmb_Q4.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q4.TabIndex = 110
        '
        'Tlp_Q5
        '
        Me.Tlp_Q5.AutoSize = True
        Me.Tlp_Q5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q5.ColumnCount = 2
        Me.Tlp_Q5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q5.Controls.Add(Me.Label9, 0, 0)
        Me.Tlp_Q5.Controls.Add(Me.Cmb_Q5, 1, 0)
        Me.Tlp_Q5.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q5.Name = "Tlp_Q5"
        Me.Tlp_Q5.RowCount = 1
        Me.Tlp_Q5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q5.TabIndex = 111
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Checklist item 5"
        '
        'Cmb_Q5
        '
        Me.Cmb_Q5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q5.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q5.FormattingEnabled = True
        Me.Cmb_Q5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q5.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q5.Name = "Cmb_Q5"
        Me.Cmb_Q5.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q5.TabIndex = 112
        '
        'Tlp_Q6
        '
        Me.Tlp_Q6.AutoSize = True
        Me.Tlp_Q6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q6.ColumnCount = 2
        Me.Tlp_Q6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q6.Controls.Add(Me.Label11, 0, 0)
        Me.Tlp_Q6.Controls.Add(Me.Cmb_Q6, 1, 0)
        Me.Tlp_Q6.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q6.Name = "Tlp_Q6"
        Me.Tlp_Q6.RowCount = 1
        Me.Tlp_Q6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q6.TabIndex = 113
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Checklist item 6"
        '
        'Cmb_Q6
        '
        Me.Cmb_Q6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q6.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q6.FormattingEnabled = True
        Me.Cmb_Q6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q6.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q6.Name = "Cmb_Q6"
        Me.Cmb_Q6.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q6.TabIndex = 114
        '
        'Tlp_Q7
        '
        Me.Tlp_Q7.AutoSize = True
        Me.Tlp_Q7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q7.ColumnCount = 2
        Me.Tlp_Q7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q7.Controls.Add(Me.Label13, 0, 0)
        Me.Tlp_Q7.Controls.Add(Me.Cmb_Q7, 1, 0)
        Me.Tlp_Q7.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q7.Name = "Tlp_Q7"
        Me.Tlp_Q7.RowCount = 1
        Me.Tlp_Q7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q7.TabIndex = 115
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Checklist item 7"
        '
        'Cmb_Q7
        '
        Me.Cmb_Q7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q7.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q7.FormattingEnabled = True
        Me.Cmb_Q7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q7.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q7.Name = "Cmb_Q7"
        Me.Cmb_Q7.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q7.TabIndex = 116
        '
        'Tlp_Q8
        '
        Me.Tlp_Q8.AutoSize = True
        Me.Tlp_Q8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q8.ColumnCount = 2
        Me.Tlp_Q8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q8.Controls.Add(Me.Label14, 0, 0)
        Me.Tlp_Q8.Controls.Add(Me.Cmb_Q8, 1, 0)
        Me.Tlp_Q8.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q8.Name = "Tlp_Q8"
        Me.Tlp_Q8.RowCount = 1
        Me.Tlp_Q8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q8.TabIndex = 117
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Checklist item 8"
        '
        'Cmb_Q8
        '
        Me.Cmb_Q8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q8.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q8.FormattingEnabled = True
        Me.Cmb_Q8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q8.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q8.Name = "Cmb_Q8"
        Me.Cmb_Q8.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q8.TabIndex = 118
        '
        'Tlp_Q9
        '
        Me.Tlp_Q9.AutoSize = True
        Me.Tlp_Q9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Q9.ColumnCount = 2
        Me.Tlp_Q9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Q9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Q9.Controls.Add(Me.Label16, 0, 0)
        Me.Tlp_Q9.Controls.Add(Me.Cmb_Q9, 1, 0)
        Me.Tlp_Q9.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Q9.Name = "Tlp_Q9"
        Me.Tlp_Q9.RowCount = 1
        Me.Tlp_Q9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Q9.TabIndex = 119
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Checklist item 9"
        '
        'Cmb_Q9
        '
        Me.Cmb_Q9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Q9.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Q9.FormattingEnabled = True
        Me.Cmb_Q9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Q9.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Q9.Name = "Cmb_Q9"
        Me.Cmb_Q9.Size = New System.Drawing.Size(279, 22)
        Me.Cmb_Q9.TabIndex = 120
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q5)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q6)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q7)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q8)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Q9)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(780, 460)
        Me.FlowLayoutPanel1.TabIndex = 121
        Me.FlowLayoutPanel1.WrapContents = True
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
        Me.Tb_AddDeleteDownloadAttachment.TabIndex = 122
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
        Me.Grd_Attachment.TabIndex = 123
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.Flp_1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage1.TabIndex = 124
        Me.TabPage1.Text = "Permission"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Flp_2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage2.TabIndex = 125
        Me.TabPage2.Text = "Employer"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Flp_3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage3.TabIndex = 126
        Me.TabPage3.Text = "Employment"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.Flp_4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage4.TabIndex = 127
        Me.TabPage4.Text = "Benefits"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.Flp_5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage5.TabIndex = 128
        Me.TabPage5.Text = "Demand"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 34)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage7.TabIndex = 129
        Me.TabPage7.Text = "Checklist"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.Controls.Add(Me.Tb_AddDeleteDownloadAttachment)
        Me.TabPage6.Controls.Add(Me.Grd_Attachment)
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1002, 595)
        Me.TabPage6.TabIndex = 130
        Me.TabPage6.Text = "Attachments"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(42, 30)
        Me.TabControl1.Location = New System.Drawing.Point(3, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(996, 505)
        Me.TabControl1.TabIndex = 131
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
        Me.Tab_Entry.TabIndex = 132
        Me.Tab_Entry.Text = "Entry"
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
        Me.Tlp_LocationFindFrom.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationFindFrom.Name = "Tlp_LocationFindFrom"
        Me.Tlp_LocationFindFrom.RowCount = 1
        Me.Tlp_LocationFindFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LocationFindFrom.TabIndex = 133
        '
        'Lbl_NameFind
        '
        Me.Lbl_NameFind.AutoSize = True
        Me.Lbl_NameFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NameFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NameFind.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NameFind.Name = "Lbl_NameFind"
        Me.Lbl_NameFind.Text = "Employer / PTN"
        '
        'Txt_NameFind
        '
        Me.Txt_NameFind.MaxLength = 249
        Me.Txt_NameFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NameFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_NameFind.Name = "Txt_NameFind"
        Me.Txt_NameFind.Size = New System.Drawing.Size(279, 22)
        Me.Txt_NameFind.TabIndex = 134
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 135
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        '
        'Flp_List
        '
        Me.Flp_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_List.AutoScroll = True
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindFrom)
        Me.Flp_List.Controls.Add(Me.Cmd_ShowResults)
        Me.Flp_List.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.Flp_List.Location = New System.Drawing.Point(3, 3)
        Me.Flp_List.Name = "Flp_List"
        Me.Flp_List.Size = New System.Drawing.Size(990, 40)
        Me.Flp_List.TabIndex = 136
        Me.Flp_List.WrapContents = True
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeRows = False
        Me.Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.Location = New System.Drawing.Point(3, 50)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_Results.RowHeadersVisible = False
        Me.Grd_Results.Size = New System.Drawing.Size(990, 536)
        Me.Grd_Results.TabIndex = 137
        '
        'Tab_List
        '
        Me.Tab_List.BackColor = System.Drawing.Color.White
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Controls.Add(Me.Flp_List)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_List.Size = New System.Drawing.Size(1002, 595)
        Me.Tab_List.TabIndex = 138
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
        Me.Grd_Setup.TabIndex = 139
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1002, 595)
        Me.Tab_Setup.TabIndex = 140
        Me.Tab_Setup.Text = "Setup"
        '
        'Frm_Permissions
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
        Me.Name = "Frm_Permissions"
        Me.Text = "Permissions"
        CType(Me.Grd_Attachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        Me.Tab_Setup.PerformLayout()
        Me.Tab_List.ResumeLayout(False)
        Me.Tab_List.PerformLayout()
        Me.Flp_List.ResumeLayout(False)
        Me.Flp_List.PerformLayout()
        Me.Tlp_LocationFindFrom.ResumeLayout(False)
        Me.Tlp_LocationFindFrom.PerformLayout()
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Tb_AddDeleteDownloadAttachment.ResumeLayout(False)
        Me.Tb_AddDeleteDownloadAttachment.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_Q9.ResumeLayout(False)
        Me.Tlp_Q9.PerformLayout()
        Me.Tlp_Q8.ResumeLayout(False)
        Me.Tlp_Q8.PerformLayout()
        Me.Tlp_Q7.ResumeLayout(False)
        Me.Tlp_Q7.PerformLayout()
        Me.Tlp_Q6.ResumeLayout(False)
        Me.Tlp_Q6.PerformLayout()
        Me.Tlp_Q5.ResumeLayout(False)
        Me.Tlp_Q5.PerformLayout()
        Me.Tlp_Q4.ResumeLayout(False)
        Me.Tlp_Q4.PerformLayout()
        Me.Tlp_Q3.ResumeLayout(False)
        Me.Tlp_Q3.PerformLayout()
        Me.Tlp_Q2.ResumeLayout(False)
        Me.Tlp_Q2.PerformLayout()
        Me.Tlp_Q1.ResumeLayout(False)
        Me.Tlp_Q1.PerformLayout()
        Me.Flp_5.ResumeLayout(False)
        Me.Flp_5.PerformLayout()
        Me.Tlp_Demand_HighlyQualified.ResumeLayout(False)
        Me.Tlp_Demand_HighlyQualified.PerformLayout()
        Me.Tlp_Demand_HighlySkilled.ResumeLayout(False)
        Me.Tlp_Demand_HighlySkilled.PerformLayout()
        Me.Tlp_Demand_Skilled.ResumeLayout(False)
        Me.Tlp_Demand_Skilled.PerformLayout()
        Me.Tlp_Demand_SemiSkilled.ResumeLayout(False)
        Me.Tlp_Demand_SemiSkilled.PerformLayout()
        Me.Tlp_Demand_UnSkilled.ResumeLayout(False)
        Me.Tlp_Demand_UnSkilled.PerformLayout()
        Me.Flp_4.ResumeLayout(False)
        Me.Flp_4.PerformLayout()
        Me.Tlp_benefits_others.ResumeLayout(False)
        Me.Tlp_benefits_others.PerformLayout()
        Me.Tlp_benefits_transportation.ResumeLayout(False)
        Me.Tlp_benefits_transportation.PerformLayout()
        Me.Tlp_benefits_healthinsurance.ResumeLayout(False)
        Me.Tlp_benefits_healthinsurance.PerformLayout()
        Me.Tlp_benefits_freemedical.ResumeLayout(False)
        Me.Tlp_benefits_freemedical.PerformLayout()
        Me.Tlp_benefits_freeticket.ResumeLayout(False)
        Me.Tlp_benefits_freeticket.PerformLayout()
        Me.Tlp_benefits_freefood.ResumeLayout(False)
        Me.Tlp_benefits_freefood.PerformLayout()
        Me.Tlp_benefits_accomodation.ResumeLayout(False)
        Me.Tlp_benefits_accomodation.PerformLayout()
        Me.Flp_3.ResumeLayout(False)
        Me.Flp_3.PerformLayout()
        Me.Tlp_employment_place_of_duty.ResumeLayout(False)
        Me.Tlp_employment_place_of_duty.PerformLayout()
        Me.Tlp_employment_working_hours.ResumeLayout(False)
        Me.Tlp_employment_working_hours.PerformLayout()
        Me.Tlp_employment_salary.ResumeLayout(False)
        Me.Tlp_employment_salary.PerformLayout()
        Me.Tlp_employment_overtime.ResumeLayout(False)
        Me.Tlp_employment_overtime.PerformLayout()
        Me.Tlp_employment_contract_period.ResumeLayout(False)
        Me.Tlp_employment_contract_period.PerformLayout()
        Me.Tlp_employment_no_of_persons_reg_requests.ResumeLayout(False)
        Me.Tlp_employment_no_of_persons_reg_requests.PerformLayout()
        Me.Tlp_employment_no_of_persons_registered.ResumeLayout(False)
        Me.Tlp_employment_no_of_persons_registered.PerformLayout()
        Me.Tlp_employment_no_of_persons_granted.ResumeLayout(False)
        Me.Tlp_employment_no_of_persons_granted.PerformLayout()
        Me.Tlp_employment_no_of_persons_requested.ResumeLayout(False)
        Me.Tlp_employment_no_of_persons_requested.PerformLayout()
        Me.Tlp_employment_job_title.ResumeLayout(False)
        Me.Tlp_employment_job_title.PerformLayout()
        Me.Tlp_employment_trade_category.ResumeLayout(False)
        Me.Tlp_employment_trade_category.PerformLayout()
        Me.Tlp_Employment_Detail_Id.ResumeLayout(False)
        Me.Tlp_Employment_Detail_Id.PerformLayout()
        Me.Flp_2.ResumeLayout(False)
        Me.Flp_2.PerformLayout()
        Me.Tlp_Employer_Website.ResumeLayout(False)
        Me.Tlp_Employer_Website.PerformLayout()
        Me.Lbl_Employer_Email.ResumeLayout(False)
        Me.Lbl_Employer_Email.PerformLayout()
        Me.Tlp_Employer_Fax.ResumeLayout(False)
        Me.Tlp_Employer_Fax.PerformLayout()
        Me.Tlp_Employer_Phone.ResumeLayout(False)
        Me.Tlp_Employer_Phone.PerformLayout()
        Me.Tlp_Employer_Country.ResumeLayout(False)
        Me.Tlp_Employer_Country.PerformLayout()
        Me.Tlp_EmployerAddress.ResumeLayout(False)
        Me.Tlp_EmployerAddress.PerformLayout()
        Me.Tlp_Employer_National_Id.ResumeLayout(False)
        Me.Tlp_Employer_National_Id.PerformLayout()
        Me.Tlp_Employer_Name.ResumeLayout(False)
        Me.Tlp_Employer_Name.PerformLayout()
        Me.Tlp_EmployerType.ResumeLayout(False)
        Me.Tlp_EmployerType.PerformLayout()
        Me.Flp_1.ResumeLayout(False)
        Me.Flp_1.PerformLayout()
        Me.Tlp_POA_Date.ResumeLayout(False)
        Me.Tlp_POA_Date.PerformLayout()
        Me.Tlp_POA_No.ResumeLayout(False)
        Me.Tlp_POA_No.PerformLayout()
        Me.Tlp_RequestDate.ResumeLayout(False)
        Me.Tlp_RequestDate.PerformLayout()
        Me.Tlp_DemandDate.ResumeLayout(False)
        Me.Tlp_DemandDate.PerformLayout()
        Me.Tlp_Demand.ResumeLayout(False)
        Me.Tlp_Demand.PerformLayout()
        Me.Tlp_PTN.ResumeLayout(False)
        Me.Tlp_PTN.PerformLayout()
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
