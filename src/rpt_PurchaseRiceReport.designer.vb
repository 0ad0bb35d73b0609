Partial Class rpt_PurchaseRiceReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_PurchaseRiceReport))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_General = New System.Windows.Forms.Button()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_InvFrom = New System.Windows.Forms.TextBox()
        Me.Txt_InvTo = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Item = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Customer = New System.Windows.Forms.Label()
        Me.Cmd_PartyWise = New System.Windows.Forms.Button()
        Me.Cmd_ItemWise = New System.Windows.Forms.Button()
        Me.SlcMultiCombo_Location = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_GP = New System.Windows.Forms.TextBox()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Date = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_GP = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Vehicle = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Vehicle = New System.Windows.Forms.TextBox()
        Me.Tlp_BLT = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_BLT = New System.Windows.Forms.TextBox()
        Me.Tlp_Location = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Item = New System.Windows.Forms.TableLayoutPanel()
        Me.Pic_Item = New System.Windows.Forms.PictureBox()
        Me.Tlp_Item_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Item_n = New System.Windows.Forms.Label()
        Me.Txt_Item_n = New System.Windows.Forms.TextBox()
        Me.Lst_Item_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_Item_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_JobType = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_JobType = New slcMultiCombo.slcMultiCombo()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Pic_JobType = New System.Windows.Forms.PictureBox()
        Me.Tlp_JobType_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txt_JobType_n = New System.Windows.Forms.TextBox()
        Me.Lst_JobType_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_JobType_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_Crop = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Crop = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_Brand = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Brand = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_BagType = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BagType = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_CommissionAgent = New System.Windows.Forms.TableLayoutPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_CommissionAgent = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_LabourContractor = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LabourContractor = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_UnloadingContractor = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_UnloadingContractor = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_OtherServicesCont = New System.Windows.Forms.TableLayoutPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_OtherServicesCont = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_ProcessCont_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_ProcessCont_n = New System.Windows.Forms.TextBox()
        Me.Lst_ProcessCont_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_ProcessCont_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_ProcessCont = New System.Windows.Forms.TableLayoutPanel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ProcessCont = New slcMultiCombo.slcMultiCombo()
        Me.Pic_ProcessCont = New System.Windows.Forms.PictureBox()
        Me.Tlp_Party = New System.Windows.Forms.TableLayoutPanel()
        Me.Pic_Customer = New System.Windows.Forms.PictureBox()
        Me.Tlp_Party_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Party_n = New System.Windows.Forms.Label()
        Me.Txt_Party_n = New System.Windows.Forms.TextBox()
        Me.Lst_Party_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_Party_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_Remarks = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Tlp_Date.SuspendLayout()
        Me.Tlp_GP.SuspendLayout()
        Me.Tlp_Vehicle.SuspendLayout()
        Me.Tlp_BLT.SuspendLayout()
        Me.Tlp_Location.SuspendLayout()
        Me.Tlp_Item.SuspendLayout()
        CType(Me.Pic_Item, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Item_n.SuspendLayout()
        CType(Me.Pic_Item_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_JobType.SuspendLayout()
        CType(Me.Pic_JobType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_JobType_n.SuspendLayout()
        CType(Me.Pic_JobType_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Crop.SuspendLayout()
        Me.Tlp_Brand.SuspendLayout()
        Me.Tlp_BagType.SuspendLayout()
        Me.Tlp_CommissionAgent.SuspendLayout()
        Me.Tlp_LabourContractor.SuspendLayout()
        Me.Tlp_UnloadingContractor.SuspendLayout()
        Me.Tlp_OtherServicesCont.SuspendLayout()
        Me.Tlp_ProcessCont_n.SuspendLayout()
        CType(Me.Pic_ProcessCont_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_ProcessCont.SuspendLayout()
        CType(Me.Pic_ProcessCont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Party.SuspendLayout()
        CType(Me.Pic_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Party_n.SuspendLayout()
        CType(Me.Pic_Party_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Remarks.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_General
        '
        Me.Cmd_General.AutoSize = True
        Me.Cmd_General.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_General.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_General.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_General.ForeColor = System.Drawing.Color.White
        Me.Cmd_General.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_General.Name = "Cmd_General"
        Me.Cmd_General.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_General.TabIndex = 129
        Me.Cmd_General.Text = "General"
        Me.Cmd_General.UseVisualStyleBackColor = False
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(103, 93)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(185, 22)
        Me.Dt_To.TabIndex = 6
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(3, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 128
        Me.Label10.Text = "To Date"
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(103, 63)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(184, 22)
        Me.Dt_From.TabIndex = 5
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 126
        Me.Label9.Text = "From Date"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(87, 52)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(179, 21)
        Me.Cmb_FiscalYear.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(17, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(404, 52)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(370, 21)
        Me.Cmb_Companies.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(329, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Companies"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "To Trans #"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "From Trans #"
        '
        'Txt_InvFrom
        '
        Me.Txt_InvFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_InvFrom.Location = New System.Drawing.Point(103, 3)
        Me.Txt_InvFrom.Name = "Txt_InvFrom"
        Me.Txt_InvFrom.Size = New System.Drawing.Size(71, 22)
        Me.Txt_InvFrom.TabIndex = 3
        '
        'Txt_InvTo
        '
        Me.Txt_InvTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_InvTo.Location = New System.Drawing.Point(103, 33)
        Me.Txt_InvTo.Name = "Txt_InvTo"
        Me.Txt_InvTo.Size = New System.Drawing.Size(71, 22)
        Me.Txt_InvTo.TabIndex = 4
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 9
        '
        'Lbl_Item
        '
        Me.Lbl_Item.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Item.AutoSize = True
        Me.Lbl_Item.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Item.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Item.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Item.Name = "Lbl_Item"
        Me.Lbl_Item.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_Item.TabIndex = 179
        Me.Lbl_Item.Text = "Item"
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 7
        '
        'Lbl_Customer
        '
        Me.Lbl_Customer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Customer.AutoSize = True
        Me.Lbl_Customer.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Customer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Customer.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Customer.Name = "Lbl_Customer"
        Me.Lbl_Customer.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Customer.TabIndex = 181
        Me.Lbl_Customer.Text = "Party"
        '
        'Cmd_PartyWise
        '
        Me.Cmd_PartyWise.AutoSize = True
        Me.Cmd_PartyWise.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_PartyWise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PartyWise.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PartyWise.ForeColor = System.Drawing.Color.White
        Me.Cmd_PartyWise.Location = New System.Drawing.Point(132, 3)
        Me.Cmd_PartyWise.Name = "Cmd_PartyWise"
        Me.Cmd_PartyWise.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_PartyWise.TabIndex = 187
        Me.Cmd_PartyWise.Text = "Party"
        Me.Cmd_PartyWise.UseVisualStyleBackColor = False
        '
        'Cmd_ItemWise
        '
        Me.Cmd_ItemWise.AutoSize = True
        Me.Cmd_ItemWise.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ItemWise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ItemWise.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemWise.ForeColor = System.Drawing.Color.White
        Me.Cmd_ItemWise.Location = New System.Drawing.Point(261, 3)
        Me.Cmd_ItemWise.Name = "Cmd_ItemWise"
        Me.Cmd_ItemWise.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_ItemWise.TabIndex = 186
        Me.Cmd_ItemWise.Text = "Item"
        Me.Cmd_ItemWise.UseVisualStyleBackColor = False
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
        Me.SlcMultiCombo_Location.TabIndex = 11
        '
        'Lbl_Location
        '
        Me.Lbl_Location.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Location.AutoSize = True
        Me.Lbl_Location.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Location.TabIndex = 13016
        Me.Lbl_Location.Text = "Location"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(3, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 13031
        Me.Label14.Text = "Remarks"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 13030
        Me.Label13.Text = "GP No."
        '
        'Txt_GP
        '
        Me.Txt_GP.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_GP.Location = New System.Drawing.Point(103, 3)
        Me.Txt_GP.Name = "Txt_GP"
        Me.Txt_GP.Size = New System.Drawing.Size(124, 22)
        Me.Txt_GP.TabIndex = 13032
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Remarks.Location = New System.Drawing.Point(103, 3)
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Remarks.TabIndex = 13033
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1249, 34)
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
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(3, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13064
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
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close, Me.Tb_Setup})
        Me.Tb_Main.Location = New System.Drawing.Point(1127, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(122, 39)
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
        'Panel_Main
        '
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel2)
        Me.Panel_Main.Location = New System.Drawing.Point(5, 80)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1244, 643)
        Me.Panel_Main.TabIndex = 13066
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_General)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_PartyWise)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ItemWise)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(7, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(402, 103)
        Me.FlowLayoutPanel1.TabIndex = 13018
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Date)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_GP)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Vehicle)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_BLT)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Location)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Item)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Item_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_JobType)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_JobType_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Crop)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Brand)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_BagType)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_CommissionAgent)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_LabourContractor)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_UnloadingContractor)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_OtherServicesCont)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_ProcessCont_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_ProcessCont)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Party)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Party_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Remarks)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(9, 113)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(1232, 527)
        Me.FlowLayoutPanel2.TabIndex = 13019
        '
        'Tlp_Date
        '
        Me.Tlp_Date.AutoSize = True
        Me.Tlp_Date.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Date.ColumnCount = 2
        Me.Tlp_Date.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Date.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Date.Controls.Add(Me.Label3, 0, 0)
        Me.Tlp_Date.Controls.Add(Me.Txt_InvFrom, 1, 0)
        Me.Tlp_Date.Controls.Add(Me.Label1, 0, 1)
        Me.Tlp_Date.Controls.Add(Me.Txt_InvTo, 1, 1)
        Me.Tlp_Date.Controls.Add(Me.Label9, 0, 2)
        Me.Tlp_Date.Controls.Add(Me.Dt_From, 1, 2)
        Me.Tlp_Date.Controls.Add(Me.Dt_To, 1, 3)
        Me.Tlp_Date.Controls.Add(Me.Label10, 0, 3)
        Me.Tlp_Date.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_Date.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Date.Name = "Tlp_Date"
        Me.Tlp_Date.RowCount = 4
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.Size = New System.Drawing.Size(300, 120)
        Me.Tlp_Date.TabIndex = 0
        '
        'Tlp_GP
        '
        Me.Tlp_GP.AutoSize = True
        Me.Tlp_GP.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_GP.ColumnCount = 2
        Me.Tlp_GP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_GP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_GP.Controls.Add(Me.Label13, 0, 0)
        Me.Tlp_GP.Controls.Add(Me.Txt_GP, 1, 0)
        Me.Tlp_GP.Location = New System.Drawing.Point(0, 120)
        Me.Tlp_GP.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_GP.Name = "Tlp_GP"
        Me.Tlp_GP.RowCount = 1
        Me.Tlp_GP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_GP.Size = New System.Drawing.Size(300, 30)
        Me.Tlp_GP.TabIndex = 1
        '
        'Tlp_Vehicle
        '
        Me.Tlp_Vehicle.AutoSize = True
        Me.Tlp_Vehicle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Vehicle.ColumnCount = 2
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Vehicle.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_Vehicle.Controls.Add(Me.Txt_Vehicle, 1, 0)
        Me.Tlp_Vehicle.Location = New System.Drawing.Point(0, 150)
        Me.Tlp_Vehicle.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Vehicle.Name = "Tlp_Vehicle"
        Me.Tlp_Vehicle.RowCount = 1
        Me.Tlp_Vehicle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Vehicle.Size = New System.Drawing.Size(300, 30)
        Me.Tlp_Vehicle.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 13030
        Me.Label5.Text = "Vehicle No."
        '
        'Txt_Vehicle
        '
        Me.Txt_Vehicle.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Vehicle.Location = New System.Drawing.Point(103, 3)
        Me.Txt_Vehicle.Name = "Txt_Vehicle"
        Me.Txt_Vehicle.Size = New System.Drawing.Size(124, 22)
        Me.Txt_Vehicle.TabIndex = 13032
        '
        'Tlp_BLT
        '
        Me.Tlp_BLT.AutoSize = True
        Me.Tlp_BLT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BLT.ColumnCount = 2
        Me.Tlp_BLT.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_BLT.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_BLT.Controls.Add(Me.Label7, 0, 0)
        Me.Tlp_BLT.Controls.Add(Me.Txt_BLT, 1, 0)
        Me.Tlp_BLT.Location = New System.Drawing.Point(0, 180)
        Me.Tlp_BLT.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BLT.Name = "Tlp_BLT"
        Me.Tlp_BLT.RowCount = 1
        Me.Tlp_BLT.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_BLT.Size = New System.Drawing.Size(300, 30)
        Me.Tlp_BLT.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 13030
        Me.Label7.Text = "BLT No."
        '
        'Txt_BLT
        '
        Me.Txt_BLT.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_BLT.Location = New System.Drawing.Point(103, 3)
        Me.Txt_BLT.Name = "Txt_BLT"
        Me.Txt_BLT.Size = New System.Drawing.Size(124, 22)
        Me.Txt_BLT.TabIndex = 13032
        '
        'Tlp_Location
        '
        Me.Tlp_Location.AutoSize = True
        Me.Tlp_Location.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Location.ColumnCount = 2
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Location.Controls.Add(Me.Lbl_Location, 0, 0)
        Me.Tlp_Location.Controls.Add(Me.SlcMultiCombo_Location, 1, 0)
        Me.Tlp_Location.Location = New System.Drawing.Point(0, 210)
        Me.Tlp_Location.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Location.Name = "Tlp_Location"
        Me.Tlp_Location.RowCount = 1
        Me.Tlp_Location.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Location.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Location.TabIndex = 4
        '
        'Tlp_Item
        '
        Me.Tlp_Item.AutoSize = True
        Me.Tlp_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Item.ColumnCount = 3
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Item.Controls.Add(Me.SlcMultiCombo_Item, 1, 0)
        Me.Tlp_Item.Controls.Add(Me.Lbl_Item, 0, 0)
        Me.Tlp_Item.Controls.Add(Me.Pic_Item, 2, 0)
        Me.Tlp_Item.Location = New System.Drawing.Point(0, 240)
        Me.Tlp_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Item.Name = "Tlp_Item"
        Me.Tlp_Item.RowCount = 1
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Item.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Item.TabIndex = 8
        '
        'Pic_Item
        '
        Me.Pic_Item.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_Item.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Item.Name = "Pic_Item"
        Me.Pic_Item.Size = New System.Drawing.Size(19, 20)
        Me.Pic_Item.TabIndex = 13022
        Me.Pic_Item.TabStop = False
        '
        'Tlp_Item_n
        '
        Me.Tlp_Item_n.AutoSize = True
        Me.Tlp_Item_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Item_n.ColumnCount = 3
        Me.Tlp_Item_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Item_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Item_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Item_n.Controls.Add(Me.Lbl_Item_n, 0, 0)
        Me.Tlp_Item_n.Controls.Add(Me.Txt_Item_n, 1, 0)
        Me.Tlp_Item_n.Controls.Add(Me.Lst_Item_n, 1, 1)
        Me.Tlp_Item_n.Controls.Add(Me.Pic_Item_n, 2, 0)
        Me.Tlp_Item_n.Location = New System.Drawing.Point(0, 270)
        Me.Tlp_Item_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Item_n.Name = "Tlp_Item_n"
        Me.Tlp_Item_n.RowCount = 2
        Me.Tlp_Item_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Item_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Item_n.TabIndex = 9
        Me.Tlp_Item_n.Visible = False
        '
        'Lbl_Item_n
        '
        Me.Lbl_Item_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Item_n.AutoSize = True
        Me.Lbl_Item_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Item_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Item_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Item_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Item_n.Name = "Lbl_Item_n"
        Me.Lbl_Item_n.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_Item_n.TabIndex = 13013
        Me.Lbl_Item_n.Text = "Items"
        '
        'Txt_Item_n
        '
        Me.Txt_Item_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Item_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Item_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Item_n.Name = "Txt_Item_n"
        Me.Txt_Item_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Item_n.TabIndex = 0
        '
        'Lst_Item_n
        '
        Me.Lst_Item_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Item_n.FormattingEnabled = True
        Me.Lst_Item_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Item_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Item_n.Name = "Lst_Item_n"
        Me.Lst_Item_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Item_n.TabIndex = 1
        '
        'Pic_Item_n
        '
        Me.Pic_Item_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Item_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Item_n.Name = "Pic_Item_n"
        Me.Pic_Item_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Item_n.TabIndex = 13022
        Me.Pic_Item_n.TabStop = False
        '
        'Tlp_JobType
        '
        Me.Tlp_JobType.AutoSize = True
        Me.Tlp_JobType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_JobType.ColumnCount = 3
        Me.Tlp_JobType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_JobType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_JobType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_JobType.Controls.Add(Me.SlcMultiCombo_JobType, 1, 0)
        Me.Tlp_JobType.Controls.Add(Me.Label21, 0, 0)
        Me.Tlp_JobType.Controls.Add(Me.Pic_JobType, 2, 0)
        Me.Tlp_JobType.Location = New System.Drawing.Point(0, 386)
        Me.Tlp_JobType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_JobType.Name = "Tlp_JobType"
        Me.Tlp_JobType.RowCount = 1
        Me.Tlp_JobType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_JobType.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_JobType.TabIndex = 10
        '
        'SlcMultiCombo_JobType
        '
        Me.SlcMultiCombo_JobType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_JobType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_JobType.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_JobType.MyId = ""
        Me.SlcMultiCombo_JobType.MyText = ""
        Me.SlcMultiCombo_JobType.Name = "SlcMultiCombo_JobType"
        Me.SlcMultiCombo_JobType.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_JobType.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(3, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 179
        Me.Label21.Text = "Job Type"
        '
        'Pic_JobType
        '
        Me.Pic_JobType.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_JobType.Location = New System.Drawing.Point(387, 3)
        Me.Pic_JobType.Name = "Pic_JobType"
        Me.Pic_JobType.Size = New System.Drawing.Size(19, 20)
        Me.Pic_JobType.TabIndex = 13022
        Me.Pic_JobType.TabStop = False
        '
        'Tlp_JobType_n
        '
        Me.Tlp_JobType_n.AutoSize = True
        Me.Tlp_JobType_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_JobType_n.ColumnCount = 3
        Me.Tlp_JobType_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_JobType_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_JobType_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_JobType_n.Controls.Add(Me.Label22, 0, 0)
        Me.Tlp_JobType_n.Controls.Add(Me.Txt_JobType_n, 1, 0)
        Me.Tlp_JobType_n.Controls.Add(Me.Lst_JobType_n, 1, 1)
        Me.Tlp_JobType_n.Controls.Add(Me.Pic_JobType_n, 2, 0)
        Me.Tlp_JobType_n.Location = New System.Drawing.Point(409, 0)
        Me.Tlp_JobType_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_JobType_n.Name = "Tlp_JobType_n"
        Me.Tlp_JobType_n.RowCount = 2
        Me.Tlp_JobType_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_JobType_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_JobType_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_JobType_n.TabIndex = 11
        Me.Tlp_JobType_n.Visible = False
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(3, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 13013
        Me.Label22.Text = "Job Type"
        '
        'Txt_JobType_n
        '
        Me.Txt_JobType_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobType_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_JobType_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_JobType_n.Name = "Txt_JobType_n"
        Me.Txt_JobType_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_JobType_n.TabIndex = 0
        '
        'Lst_JobType_n
        '
        Me.Lst_JobType_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_JobType_n.FormattingEnabled = True
        Me.Lst_JobType_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_JobType_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_JobType_n.Name = "Lst_JobType_n"
        Me.Lst_JobType_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_JobType_n.TabIndex = 1
        '
        'Pic_JobType_n
        '
        Me.Pic_JobType_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_JobType_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_JobType_n.Name = "Pic_JobType_n"
        Me.Pic_JobType_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_JobType_n.TabIndex = 13022
        Me.Pic_JobType_n.TabStop = False
        '
        'Tlp_Crop
        '
        Me.Tlp_Crop.AutoSize = True
        Me.Tlp_Crop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Crop.ColumnCount = 2
        Me.Tlp_Crop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Crop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Crop.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_Crop.Controls.Add(Me.SlcMultiCombo_Crop, 1, 0)
        Me.Tlp_Crop.Location = New System.Drawing.Point(409, 116)
        Me.Tlp_Crop.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Crop.Name = "Tlp_Crop"
        Me.Tlp_Crop.RowCount = 1
        Me.Tlp_Crop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Crop.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Crop.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 13016
        Me.Label8.Text = "Crop"
        '
        'SlcMultiCombo_Crop
        '
        Me.SlcMultiCombo_Crop.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Crop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Crop.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_Crop.MyId = ""
        Me.SlcMultiCombo_Crop.MyText = ""
        Me.SlcMultiCombo_Crop.Name = "SlcMultiCombo_Crop"
        Me.SlcMultiCombo_Crop.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Crop.TabIndex = 11
        '
        'Tlp_Brand
        '
        Me.Tlp_Brand.AutoSize = True
        Me.Tlp_Brand.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Brand.ColumnCount = 2
        Me.Tlp_Brand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Brand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Brand.Controls.Add(Me.Label11, 0, 0)
        Me.Tlp_Brand.Controls.Add(Me.SlcMultiCombo_Brand, 1, 0)
        Me.Tlp_Brand.Location = New System.Drawing.Point(409, 146)
        Me.Tlp_Brand.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Brand.Name = "Tlp_Brand"
        Me.Tlp_Brand.RowCount = 1
        Me.Tlp_Brand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Brand.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Brand.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 13016
        Me.Label11.Text = "Brand"
        '
        'SlcMultiCombo_Brand
        '
        Me.SlcMultiCombo_Brand.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Brand.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_Brand.MyId = ""
        Me.SlcMultiCombo_Brand.MyText = ""
        Me.SlcMultiCombo_Brand.Name = "SlcMultiCombo_Brand"
        Me.SlcMultiCombo_Brand.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Brand.TabIndex = 11
        '
        'Tlp_BagType
        '
        Me.Tlp_BagType.AutoSize = True
        Me.Tlp_BagType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BagType.ColumnCount = 2
        Me.Tlp_BagType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_BagType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_BagType.Controls.Add(Me.Label12, 0, 0)
        Me.Tlp_BagType.Controls.Add(Me.SlcMultiCombo_BagType, 1, 0)
        Me.Tlp_BagType.Location = New System.Drawing.Point(409, 176)
        Me.Tlp_BagType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BagType.Name = "Tlp_BagType"
        Me.Tlp_BagType.RowCount = 1
        Me.Tlp_BagType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_BagType.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_BagType.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(3, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 13016
        Me.Label12.Text = "Bag Type"
        '
        'SlcMultiCombo_BagType
        '
        Me.SlcMultiCombo_BagType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BagType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BagType.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_BagType.MyId = ""
        Me.SlcMultiCombo_BagType.MyText = ""
        Me.SlcMultiCombo_BagType.Name = "SlcMultiCombo_BagType"
        Me.SlcMultiCombo_BagType.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_BagType.TabIndex = 11
        '
        'Tlp_CommissionAgent
        '
        Me.Tlp_CommissionAgent.AutoSize = True
        Me.Tlp_CommissionAgent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CommissionAgent.ColumnCount = 2
        Me.Tlp_CommissionAgent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_CommissionAgent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CommissionAgent.Controls.Add(Me.Label15, 0, 0)
        Me.Tlp_CommissionAgent.Controls.Add(Me.SlcMultiCombo_CommissionAgent, 1, 0)
        Me.Tlp_CommissionAgent.Location = New System.Drawing.Point(409, 206)
        Me.Tlp_CommissionAgent.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CommissionAgent.Name = "Tlp_CommissionAgent"
        Me.Tlp_CommissionAgent.RowCount = 1
        Me.Tlp_CommissionAgent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_CommissionAgent.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_CommissionAgent.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(3, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 26)
        Me.Label15.TabIndex = 13016
        Me.Label15.Text = "Commission Agent"
        '
        'SlcMultiCombo_CommissionAgent
        '
        Me.SlcMultiCombo_CommissionAgent.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CommissionAgent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CommissionAgent.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_CommissionAgent.MyId = ""
        Me.SlcMultiCombo_CommissionAgent.MyText = ""
        Me.SlcMultiCombo_CommissionAgent.Name = "SlcMultiCombo_CommissionAgent"
        Me.SlcMultiCombo_CommissionAgent.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CommissionAgent.TabIndex = 11
        '
        'Tlp_LabourContractor
        '
        Me.Tlp_LabourContractor.AutoSize = True
        Me.Tlp_LabourContractor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LabourContractor.ColumnCount = 2
        Me.Tlp_LabourContractor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_LabourContractor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_LabourContractor.Controls.Add(Me.Label16, 0, 0)
        Me.Tlp_LabourContractor.Controls.Add(Me.SlcMultiCombo_LabourContractor, 1, 0)
        Me.Tlp_LabourContractor.Location = New System.Drawing.Point(409, 236)
        Me.Tlp_LabourContractor.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LabourContractor.Name = "Tlp_LabourContractor"
        Me.Tlp_LabourContractor.RowCount = 1
        Me.Tlp_LabourContractor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LabourContractor.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_LabourContractor.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(3, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 26)
        Me.Label16.TabIndex = 13016
        Me.Label16.Text = "Labour Contractor"
        '
        'SlcMultiCombo_LabourContractor
        '
        Me.SlcMultiCombo_LabourContractor.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LabourContractor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LabourContractor.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_LabourContractor.MyId = ""
        Me.SlcMultiCombo_LabourContractor.MyText = ""
        Me.SlcMultiCombo_LabourContractor.Name = "SlcMultiCombo_LabourContractor"
        Me.SlcMultiCombo_LabourContractor.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LabourContractor.TabIndex = 11
        '
        'Tlp_UnloadingContractor
        '
        Me.Tlp_UnloadingContractor.AutoSize = True
        Me.Tlp_UnloadingContractor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_UnloadingContractor.ColumnCount = 2
        Me.Tlp_UnloadingContractor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_UnloadingContractor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_UnloadingContractor.Controls.Add(Me.Label17, 0, 0)
        Me.Tlp_UnloadingContractor.Controls.Add(Me.SlcMultiCombo_UnloadingContractor, 1, 0)
        Me.Tlp_UnloadingContractor.Location = New System.Drawing.Point(409, 266)
        Me.Tlp_UnloadingContractor.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_UnloadingContractor.Name = "Tlp_UnloadingContractor"
        Me.Tlp_UnloadingContractor.RowCount = 1
        Me.Tlp_UnloadingContractor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_UnloadingContractor.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_UnloadingContractor.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(3, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 26)
        Me.Label17.TabIndex = 13016
        Me.Label17.Text = "Unloading Contractor"
        '
        'SlcMultiCombo_UnloadingContractor
        '
        Me.SlcMultiCombo_UnloadingContractor.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_UnloadingContractor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_UnloadingContractor.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_UnloadingContractor.MyId = ""
        Me.SlcMultiCombo_UnloadingContractor.MyText = ""
        Me.SlcMultiCombo_UnloadingContractor.Name = "SlcMultiCombo_UnloadingContractor"
        Me.SlcMultiCombo_UnloadingContractor.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_UnloadingContractor.TabIndex = 11
        '
        'Tlp_OtherServicesCont
        '
        Me.Tlp_OtherServicesCont.AutoSize = True
        Me.Tlp_OtherServicesCont.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OtherServicesCont.ColumnCount = 2
        Me.Tlp_OtherServicesCont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_OtherServicesCont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_OtherServicesCont.Controls.Add(Me.Label18, 0, 0)
        Me.Tlp_OtherServicesCont.Controls.Add(Me.SlcMultiCombo_OtherServicesCont, 1, 0)
        Me.Tlp_OtherServicesCont.Location = New System.Drawing.Point(409, 296)
        Me.Tlp_OtherServicesCont.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OtherServicesCont.Name = "Tlp_OtherServicesCont"
        Me.Tlp_OtherServicesCont.RowCount = 1
        Me.Tlp_OtherServicesCont.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_OtherServicesCont.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_OtherServicesCont.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(3, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 26)
        Me.Label18.TabIndex = 13016
        Me.Label18.Text = "Other Services Contractor"
        '
        'SlcMultiCombo_OtherServicesCont
        '
        Me.SlcMultiCombo_OtherServicesCont.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_OtherServicesCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_OtherServicesCont.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_OtherServicesCont.MyId = ""
        Me.SlcMultiCombo_OtherServicesCont.MyText = ""
        Me.SlcMultiCombo_OtherServicesCont.Name = "SlcMultiCombo_OtherServicesCont"
        Me.SlcMultiCombo_OtherServicesCont.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_OtherServicesCont.TabIndex = 11
        '
        'Tlp_ProcessCont_n
        '
        Me.Tlp_ProcessCont_n.AutoSize = True
        Me.Tlp_ProcessCont_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ProcessCont_n.ColumnCount = 3
        Me.Tlp_ProcessCont_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ProcessCont_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_ProcessCont_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_ProcessCont_n.Controls.Add(Me.Label19, 0, 0)
        Me.Tlp_ProcessCont_n.Controls.Add(Me.Txt_ProcessCont_n, 1, 0)
        Me.Tlp_ProcessCont_n.Controls.Add(Me.Lst_ProcessCont_n, 1, 1)
        Me.Tlp_ProcessCont_n.Controls.Add(Me.Pic_ProcessCont_n, 2, 0)
        Me.Tlp_ProcessCont_n.Location = New System.Drawing.Point(409, 326)
        Me.Tlp_ProcessCont_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ProcessCont_n.Name = "Tlp_ProcessCont_n"
        Me.Tlp_ProcessCont_n.RowCount = 2
        Me.Tlp_ProcessCont_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_ProcessCont_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_ProcessCont_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_ProcessCont_n.TabIndex = 19
        Me.Tlp_ProcessCont_n.Visible = False
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(3, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 13013
        Me.Label19.Text = "Process Cont."
        '
        'Txt_ProcessCont_n
        '
        Me.Txt_ProcessCont_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_ProcessCont_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_ProcessCont_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_ProcessCont_n.Name = "Txt_ProcessCont_n"
        Me.Txt_ProcessCont_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_ProcessCont_n.TabIndex = 0
        '
        'Lst_ProcessCont_n
        '
        Me.Lst_ProcessCont_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_ProcessCont_n.FormattingEnabled = True
        Me.Lst_ProcessCont_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_ProcessCont_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_ProcessCont_n.Name = "Lst_ProcessCont_n"
        Me.Lst_ProcessCont_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_ProcessCont_n.TabIndex = 1
        '
        'Pic_ProcessCont_n
        '
        Me.Pic_ProcessCont_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_ProcessCont_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_ProcessCont_n.Name = "Pic_ProcessCont_n"
        Me.Pic_ProcessCont_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_ProcessCont_n.TabIndex = 13022
        Me.Pic_ProcessCont_n.TabStop = False
        '
        'Tlp_ProcessCont
        '
        Me.Tlp_ProcessCont.AutoSize = True
        Me.Tlp_ProcessCont.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ProcessCont.ColumnCount = 3
        Me.Tlp_ProcessCont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ProcessCont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_ProcessCont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_ProcessCont.Controls.Add(Me.Label20, 0, 0)
        Me.Tlp_ProcessCont.Controls.Add(Me.SlcMultiCombo_ProcessCont, 1, 0)
        Me.Tlp_ProcessCont.Controls.Add(Me.Pic_ProcessCont, 2, 0)
        Me.Tlp_ProcessCont.Location = New System.Drawing.Point(409, 442)
        Me.Tlp_ProcessCont.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ProcessCont.Name = "Tlp_ProcessCont"
        Me.Tlp_ProcessCont.RowCount = 1
        Me.Tlp_ProcessCont.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ProcessCont.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_ProcessCont.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(3, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 13)
        Me.Label20.TabIndex = 181
        Me.Label20.Text = "Process Cont."
        '
        'SlcMultiCombo_ProcessCont
        '
        Me.SlcMultiCombo_ProcessCont.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ProcessCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ProcessCont.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_ProcessCont.MyId = ""
        Me.SlcMultiCombo_ProcessCont.MyText = ""
        Me.SlcMultiCombo_ProcessCont.Name = "SlcMultiCombo_ProcessCont"
        Me.SlcMultiCombo_ProcessCont.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ProcessCont.TabIndex = 7
        '
        'Pic_ProcessCont
        '
        Me.Pic_ProcessCont.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_ProcessCont.Location = New System.Drawing.Point(387, 3)
        Me.Pic_ProcessCont.Name = "Pic_ProcessCont"
        Me.Pic_ProcessCont.Size = New System.Drawing.Size(19, 20)
        Me.Pic_ProcessCont.TabIndex = 13022
        Me.Pic_ProcessCont.TabStop = False
        '
        'Tlp_Party
        '
        Me.Tlp_Party.AutoSize = True
        Me.Tlp_Party.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Party.ColumnCount = 3
        Me.Tlp_Party.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Party.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Party.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Party.Controls.Add(Me.Lbl_Customer, 0, 0)
        Me.Tlp_Party.Controls.Add(Me.SlcMultiCombo_Customer, 1, 0)
        Me.Tlp_Party.Controls.Add(Me.Pic_Customer, 2, 0)
        Me.Tlp_Party.Location = New System.Drawing.Point(409, 472)
        Me.Tlp_Party.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Party.Name = "Tlp_Party"
        Me.Tlp_Party.RowCount = 1
        Me.Tlp_Party.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Party.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Party.TabIndex = 21
        '
        'Pic_Customer
        '
        Me.Pic_Customer.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_Customer.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Customer.Name = "Pic_Customer"
        Me.Pic_Customer.Size = New System.Drawing.Size(19, 20)
        Me.Pic_Customer.TabIndex = 13022
        Me.Pic_Customer.TabStop = False
        '
        'Tlp_Party_n
        '
        Me.Tlp_Party_n.AutoSize = True
        Me.Tlp_Party_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Party_n.ColumnCount = 3
        Me.Tlp_Party_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Party_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Party_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Party_n.Controls.Add(Me.Lbl_Party_n, 0, 0)
        Me.Tlp_Party_n.Controls.Add(Me.Txt_Party_n, 1, 0)
        Me.Tlp_Party_n.Controls.Add(Me.Lst_Party_n, 1, 1)
        Me.Tlp_Party_n.Controls.Add(Me.Pic_Party_n, 2, 0)
        Me.Tlp_Party_n.Location = New System.Drawing.Point(818, 0)
        Me.Tlp_Party_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Party_n.Name = "Tlp_Party_n"
        Me.Tlp_Party_n.RowCount = 2
        Me.Tlp_Party_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Party_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Party_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Party_n.TabIndex = 22
        Me.Tlp_Party_n.Visible = False
        '
        'Lbl_Party_n
        '
        Me.Lbl_Party_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Party_n.AutoSize = True
        Me.Lbl_Party_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Party_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Party_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Party_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Party_n.Name = "Lbl_Party_n"
        Me.Lbl_Party_n.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Party_n.TabIndex = 13013
        Me.Lbl_Party_n.Text = "Party"
        '
        'Txt_Party_n
        '
        Me.Txt_Party_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Party_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Party_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Party_n.Name = "Txt_Party_n"
        Me.Txt_Party_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Party_n.TabIndex = 0
        '
        'Lst_Party_n
        '
        Me.Lst_Party_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Party_n.FormattingEnabled = True
        Me.Lst_Party_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Party_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Party_n.Name = "Lst_Party_n"
        Me.Lst_Party_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Party_n.TabIndex = 1
        '
        'Pic_Party_n
        '
        Me.Pic_Party_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Party_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Party_n.Name = "Pic_Party_n"
        Me.Pic_Party_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Party_n.TabIndex = 13022
        Me.Pic_Party_n.TabStop = False
        '
        'Tlp_Remarks
        '
        Me.Tlp_Remarks.AutoSize = True
        Me.Tlp_Remarks.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Remarks.ColumnCount = 2
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Remarks.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.Tlp_Remarks.Controls.Add(Me.Label14, 0, 0)
        Me.Tlp_Remarks.Location = New System.Drawing.Point(818, 116)
        Me.Tlp_Remarks.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Remarks.Name = "Tlp_Remarks"
        Me.Tlp_Remarks.RowCount = 1
        Me.Tlp_Remarks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Remarks.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Remarks.TabIndex = 23
        '
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(282, 41)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13067
        Me.Panel_Setup.Visible = False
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
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_Setup.DefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Grd_Setup.TabIndex = 4
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 13013
        Me.Label4.Text = "Rep. by"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.TextBox1.Location = New System.Drawing.Point(100, 0)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(284, 22)
        Me.TextBox1.TabIndex = 0
        '
        'rpt_PurchaseRiceReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1249, 727)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_PurchaseRiceReport"
        Me.Text = "Sale Tax Reports"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.Tlp_Date.ResumeLayout(False)
        Me.Tlp_Date.PerformLayout()
        Me.Tlp_GP.ResumeLayout(False)
        Me.Tlp_GP.PerformLayout()
        Me.Tlp_Vehicle.ResumeLayout(False)
        Me.Tlp_Vehicle.PerformLayout()
        Me.Tlp_BLT.ResumeLayout(False)
        Me.Tlp_BLT.PerformLayout()
        Me.Tlp_Location.ResumeLayout(False)
        Me.Tlp_Location.PerformLayout()
        Me.Tlp_Item.ResumeLayout(False)
        Me.Tlp_Item.PerformLayout()
        CType(Me.Pic_Item, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Item_n.ResumeLayout(False)
        Me.Tlp_Item_n.PerformLayout()
        CType(Me.Pic_Item_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_JobType.ResumeLayout(False)
        Me.Tlp_JobType.PerformLayout()
        CType(Me.Pic_JobType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_JobType_n.ResumeLayout(False)
        Me.Tlp_JobType_n.PerformLayout()
        CType(Me.Pic_JobType_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Crop.ResumeLayout(False)
        Me.Tlp_Crop.PerformLayout()
        Me.Tlp_Brand.ResumeLayout(False)
        Me.Tlp_Brand.PerformLayout()
        Me.Tlp_BagType.ResumeLayout(False)
        Me.Tlp_BagType.PerformLayout()
        Me.Tlp_CommissionAgent.ResumeLayout(False)
        Me.Tlp_CommissionAgent.PerformLayout()
        Me.Tlp_LabourContractor.ResumeLayout(False)
        Me.Tlp_LabourContractor.PerformLayout()
        Me.Tlp_UnloadingContractor.ResumeLayout(False)
        Me.Tlp_UnloadingContractor.PerformLayout()
        Me.Tlp_OtherServicesCont.ResumeLayout(False)
        Me.Tlp_OtherServicesCont.PerformLayout()
        Me.Tlp_ProcessCont_n.ResumeLayout(False)
        Me.Tlp_ProcessCont_n.PerformLayout()
        CType(Me.Pic_ProcessCont_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_ProcessCont.ResumeLayout(False)
        Me.Tlp_ProcessCont.PerformLayout()
        CType(Me.Pic_ProcessCont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Party.ResumeLayout(False)
        Me.Tlp_Party.PerformLayout()
        CType(Me.Pic_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Party_n.ResumeLayout(False)
        Me.Tlp_Party_n.PerformLayout()
        CType(Me.Pic_Party_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Remarks.ResumeLayout(False)
        Me.Tlp_Remarks.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
