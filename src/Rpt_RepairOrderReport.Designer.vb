<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rpt_RepairOrderReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rpt_RepairOrderReport))
        Dim cs1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim cs2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim cs3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim cs4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Cmd_General = New System.Windows.Forms.Button
        Me.Dt_To = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Dt_From = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Txt_InvFrom = New System.Windows.Forms.TextBox
        Me.Txt_InvTo = New System.Windows.Forms.TextBox
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo
        Me.Lbl_Customer = New System.Windows.Forms.Label
        Me.Cmd_PartyWise = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Txt_Ref = New System.Windows.Forms.TextBox
        Me.Txt_Remarks = New System.Windows.Forms.TextBox
        Me.Lbl_FormCaption = New System.Windows.Forms.Label
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button
        Me.Tb_Main = New System.Windows.Forms.ToolStrip
        Me.tb_Close = New System.Windows.Forms.ToolStripButton
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton
        Me.Panel_Main = New System.Windows.Forms.Panel
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.Tlp_Date = New System.Windows.Forms.TableLayoutPanel
        Me.Tlp_RO = New System.Windows.Forms.TableLayoutPanel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Txt_RoFrom = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Txt_RoTo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Dt_ROFrom = New System.Windows.Forms.DateTimePicker
        Me.Dt_ROto = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.Tlp_Ref = New System.Windows.Forms.TableLayoutPanel
        Me.Tlp_Vehicle = New System.Windows.Forms.TableLayoutPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Txt_CustName = New System.Windows.Forms.TextBox
        Me.Tlp_BLT = New System.Windows.Forms.TableLayoutPanel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Txt_CustCell = New System.Windows.Forms.TextBox
        Me.Tlp_Repairer_n = New System.Windows.Forms.TableLayoutPanel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Txt_Repairer_n = New System.Windows.Forms.TextBox
        Me.Lst_Repairer_n = New System.Windows.Forms.CheckedListBox
        Me.Pic_Repairer_n = New System.Windows.Forms.PictureBox
        Me.Tlp_Repairer = New System.Windows.Forms.TableLayoutPanel
        Me.Label20 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_Repairer = New slcMultiCombo.slcMultiCombo
        Me.Pic_ProcessCont = New System.Windows.Forms.PictureBox
        Me.Tlp_Customer = New System.Windows.Forms.TableLayoutPanel
        Me.Pic_Customer = New System.Windows.Forms.PictureBox
        Me.Tlp_Customer_n = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_Customer_n = New System.Windows.Forms.Label
        Me.Txt_Customner_n = New System.Windows.Forms.TextBox
        Me.Lst_Customer_n = New System.Windows.Forms.CheckedListBox
        Me.Pic_Customer_n = New System.Windows.Forms.PictureBox
        Me.Tlp_Remarks = New System.Windows.Forms.TableLayoutPanel
        Me.Panel_Setup = New System.Windows.Forms.Panel
        Me.Grd_Setup = New System.Windows.Forms.DataGridView
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Tlp_Date.SuspendLayout()
        Me.Tlp_RO.SuspendLayout()
        Me.Tlp_Ref.SuspendLayout()
        Me.Tlp_Vehicle.SuspendLayout()
        Me.Tlp_BLT.SuspendLayout()
        Me.Tlp_Repairer_n.SuspendLayout()
        CType(Me.Pic_Repairer_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Repairer.SuspendLayout()
        CType(Me.Pic_ProcessCont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Customer.SuspendLayout()
        CType(Me.Pic_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Customer_n.SuspendLayout()
        CType(Me.Pic_Customer_n, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Cmd_General.Text = "&General"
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
        Me.Lbl_Customer.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_Customer.TabIndex = 181
        Me.Lbl_Customer.Text = "Customer"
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
        Me.Cmd_PartyWise.Text = "&Party wise"
        Me.Cmd_PartyWise.UseVisualStyleBackColor = False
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
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 13030
        Me.Label13.Text = "Ref"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Ref.Location = New System.Drawing.Point(103, 3)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(124, 22)
        Me.Txt_Ref.TabIndex = 13032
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
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(7, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1200, 71)
        Me.FlowLayoutPanel1.TabIndex = 13018
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Date)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_RO)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Ref)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Vehicle)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_BLT)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Repairer_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Repairer)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Customer)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Customer_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Remarks)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(9, 81)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(1232, 559)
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
        'Tlp_RO
        '
        Me.Tlp_RO.AutoSize = True
        Me.Tlp_RO.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RO.ColumnCount = 2
        Me.Tlp_RO.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_RO.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_RO.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_RO.Controls.Add(Me.Txt_RoFrom, 1, 0)
        Me.Tlp_RO.Controls.Add(Me.Label11, 0, 1)
        Me.Tlp_RO.Controls.Add(Me.Txt_RoTo, 1, 1)
        Me.Tlp_RO.Controls.Add(Me.Label12, 0, 2)
        Me.Tlp_RO.Controls.Add(Me.Dt_ROFrom, 1, 2)
        Me.Tlp_RO.Controls.Add(Me.Dt_ROto, 1, 3)
        Me.Tlp_RO.Controls.Add(Me.Label15, 0, 3)
        Me.Tlp_RO.Location = New System.Drawing.Point(0, 120)
        Me.Tlp_RO.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RO.Name = "Tlp_RO"
        Me.Tlp_RO.RowCount = 4
        Me.Tlp_RO.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RO.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RO.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RO.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RO.Size = New System.Drawing.Size(300, 120)
        Me.Tlp_RO.TabIndex = 24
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
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 130
        Me.Label8.Text = "From RO #"
        '
        'Txt_RoFrom
        '
        Me.Txt_RoFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RoFrom.Location = New System.Drawing.Point(103, 3)
        Me.Txt_RoFrom.Name = "Txt_RoFrom"
        Me.Txt_RoFrom.Size = New System.Drawing.Size(71, 22)
        Me.Txt_RoFrom.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 131
        Me.Label11.Text = "To RO #"
        '
        'Txt_RoTo
        '
        Me.Txt_RoTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_RoTo.Location = New System.Drawing.Point(103, 33)
        Me.Txt_RoTo.Name = "Txt_RoTo"
        Me.Txt_RoTo.Size = New System.Drawing.Size(71, 22)
        Me.Txt_RoTo.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(3, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "From RO Date"
        '
        'Dt_ROFrom
        '
        Me.Dt_ROFrom.Checked = False
        Me.Dt_ROFrom.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_ROFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ROFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ROFrom.Location = New System.Drawing.Point(103, 63)
        Me.Dt_ROFrom.Name = "Dt_ROFrom"
        Me.Dt_ROFrom.ShowCheckBox = True
        Me.Dt_ROFrom.Size = New System.Drawing.Size(184, 22)
        Me.Dt_ROFrom.TabIndex = 5
        Me.Dt_ROFrom.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Dt_ROto
        '
        Me.Dt_ROto.Checked = False
        Me.Dt_ROto.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_ROto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ROto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ROto.Location = New System.Drawing.Point(103, 93)
        Me.Dt_ROto.Name = "Dt_ROto"
        Me.Dt_ROto.ShowCheckBox = True
        Me.Dt_ROto.Size = New System.Drawing.Size(185, 22)
        Me.Dt_ROto.TabIndex = 6
        Me.Dt_ROto.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(3, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 128
        Me.Label15.Text = "To RO Date"
        '
        'Tlp_Ref
        '
        Me.Tlp_Ref.AutoSize = True
        Me.Tlp_Ref.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Ref.ColumnCount = 2
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Ref.Controls.Add(Me.Label13, 0, 0)
        Me.Tlp_Ref.Controls.Add(Me.Txt_Ref, 1, 0)
        Me.Tlp_Ref.Location = New System.Drawing.Point(0, 240)
        Me.Tlp_Ref.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Ref.Name = "Tlp_Ref"
        Me.Tlp_Ref.RowCount = 1
        Me.Tlp_Ref.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Ref.Size = New System.Drawing.Size(300, 30)
        Me.Tlp_Ref.TabIndex = 1
        '
        'Tlp_Vehicle
        '
        Me.Tlp_Vehicle.AutoSize = True
        Me.Tlp_Vehicle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Vehicle.ColumnCount = 2
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Vehicle.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_Vehicle.Controls.Add(Me.Txt_CustName, 1, 0)
        Me.Tlp_Vehicle.Location = New System.Drawing.Point(0, 270)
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
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 13030
        Me.Label5.Text = "Customer Name"
        '
        'Txt_CustName
        '
        Me.Txt_CustName.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CustName.Location = New System.Drawing.Point(103, 3)
        Me.Txt_CustName.Name = "Txt_CustName"
        Me.Txt_CustName.Size = New System.Drawing.Size(124, 22)
        Me.Txt_CustName.TabIndex = 13032
        '
        'Tlp_BLT
        '
        Me.Tlp_BLT.AutoSize = True
        Me.Tlp_BLT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BLT.ColumnCount = 2
        Me.Tlp_BLT.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_BLT.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_BLT.Controls.Add(Me.Label7, 0, 0)
        Me.Tlp_BLT.Controls.Add(Me.Txt_CustCell, 1, 0)
        Me.Tlp_BLT.Location = New System.Drawing.Point(0, 300)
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
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 13030
        Me.Label7.Text = "Customer Cell #"
        '
        'Txt_CustCell
        '
        Me.Txt_CustCell.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_CustCell.Location = New System.Drawing.Point(103, 3)
        Me.Txt_CustCell.Name = "Txt_CustCell"
        Me.Txt_CustCell.Size = New System.Drawing.Size(124, 22)
        Me.Txt_CustCell.TabIndex = 13032
        '
        'Tlp_Repairer_n
        '
        Me.Tlp_Repairer_n.AutoSize = True
        Me.Tlp_Repairer_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Repairer_n.ColumnCount = 3
        Me.Tlp_Repairer_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Repairer_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Repairer_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Repairer_n.Controls.Add(Me.Label19, 0, 0)
        Me.Tlp_Repairer_n.Controls.Add(Me.Txt_Repairer_n, 1, 0)
        Me.Tlp_Repairer_n.Controls.Add(Me.Lst_Repairer_n, 1, 1)
        Me.Tlp_Repairer_n.Controls.Add(Me.Pic_Repairer_n, 2, 0)
        Me.Tlp_Repairer_n.Location = New System.Drawing.Point(0, 330)
        Me.Tlp_Repairer_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Repairer_n.Name = "Tlp_Repairer_n"
        Me.Tlp_Repairer_n.RowCount = 2
        Me.Tlp_Repairer_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Repairer_n.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.Tlp_Repairer_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Repairer_n.TabIndex = 19
        Me.Tlp_Repairer_n.Visible = False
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
        Me.Label19.Size = New System.Drawing.Size(50, 13)
        Me.Label19.TabIndex = 13013
        Me.Label19.Text = "Repairer"
        '
        'Txt_Repairer_n
        '
        Me.Txt_Repairer_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Repairer_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Repairer_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Repairer_n.Name = "Txt_Repairer_n"
        Me.Txt_Repairer_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Repairer_n.TabIndex = 0
        '
        'Lst_Repairer_n
        '
        Me.Lst_Repairer_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Repairer_n.FormattingEnabled = True
        Me.Lst_Repairer_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Repairer_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Repairer_n.Name = "Lst_Repairer_n"
        Me.Lst_Repairer_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Repairer_n.TabIndex = 1
        '
        'Pic_Repairer_n
        '
        Me.Pic_Repairer_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Repairer_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Repairer_n.Name = "Pic_Repairer_n"
        Me.Pic_Repairer_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Repairer_n.TabIndex = 13022
        Me.Pic_Repairer_n.TabStop = False
        '
        'Tlp_Repairer
        '
        Me.Tlp_Repairer.AutoSize = True
        Me.Tlp_Repairer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Repairer.ColumnCount = 3
        Me.Tlp_Repairer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Repairer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Repairer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Repairer.Controls.Add(Me.Label20, 0, 0)
        Me.Tlp_Repairer.Controls.Add(Me.SlcMultiCombo_Repairer, 1, 0)
        Me.Tlp_Repairer.Controls.Add(Me.Pic_ProcessCont, 2, 0)
        Me.Tlp_Repairer.Location = New System.Drawing.Point(0, 446)
        Me.Tlp_Repairer.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Repairer.Name = "Tlp_Repairer"
        Me.Tlp_Repairer.RowCount = 1
        Me.Tlp_Repairer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Repairer.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Repairer.TabIndex = 20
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
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 181
        Me.Label20.Text = "Repairer"
        '
        'SlcMultiCombo_Repairer
        '
        Me.SlcMultiCombo_Repairer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Repairer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Repairer.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_Repairer.MyId = ""
        Me.SlcMultiCombo_Repairer.MyText = ""
        Me.SlcMultiCombo_Repairer.Name = "SlcMultiCombo_Repairer"
        Me.SlcMultiCombo_Repairer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Repairer.TabIndex = 7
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
        'Tlp_Customer
        '
        Me.Tlp_Customer.AutoSize = True
        Me.Tlp_Customer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Customer.ColumnCount = 3
        Me.Tlp_Customer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Customer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Customer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Customer.Controls.Add(Me.Lbl_Customer, 0, 0)
        Me.Tlp_Customer.Controls.Add(Me.SlcMultiCombo_Customer, 1, 0)
        Me.Tlp_Customer.Controls.Add(Me.Pic_Customer, 2, 0)
        Me.Tlp_Customer.Location = New System.Drawing.Point(0, 476)
        Me.Tlp_Customer.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Customer.Name = "Tlp_Customer"
        Me.Tlp_Customer.RowCount = 1
        Me.Tlp_Customer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Customer.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Customer.TabIndex = 21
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
        'Tlp_Customer_n
        '
        Me.Tlp_Customer_n.AutoSize = True
        Me.Tlp_Customer_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Customer_n.ColumnCount = 3
        Me.Tlp_Customer_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Customer_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Customer_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Customer_n.Controls.Add(Me.Lbl_Customer_n, 0, 0)
        Me.Tlp_Customer_n.Controls.Add(Me.Txt_Customner_n, 1, 0)
        Me.Tlp_Customer_n.Controls.Add(Me.Lst_Customer_n, 1, 1)
        Me.Tlp_Customer_n.Controls.Add(Me.Pic_Customer_n, 2, 0)
        Me.Tlp_Customer_n.Location = New System.Drawing.Point(409, 0)
        Me.Tlp_Customer_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Customer_n.Name = "Tlp_Customer_n"
        Me.Tlp_Customer_n.RowCount = 2
        Me.Tlp_Customer_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Customer_n.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.Tlp_Customer_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Customer_n.TabIndex = 22
        Me.Tlp_Customer_n.Visible = False
        '
        'Lbl_Customer_n
        '
        Me.Lbl_Customer_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Customer_n.AutoSize = True
        Me.Lbl_Customer_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Customer_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Customer_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Customer_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Customer_n.Name = "Lbl_Customer_n"
        Me.Lbl_Customer_n.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_Customer_n.TabIndex = 13013
        Me.Lbl_Customer_n.Text = "Customer"
        '
        'Txt_Customner_n
        '
        Me.Txt_Customner_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Customner_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Customner_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Customner_n.Name = "Txt_Customner_n"
        Me.Txt_Customner_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Customner_n.TabIndex = 0
        '
        'Lst_Customer_n
        '
        Me.Lst_Customer_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Customer_n.FormattingEnabled = True
        Me.Lst_Customer_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Customer_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Customer_n.Name = "Lst_Customer_n"
        Me.Lst_Customer_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Customer_n.TabIndex = 1
        '
        'Pic_Customer_n
        '
        Me.Pic_Customer_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Customer_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Customer_n.Name = "Pic_Customer_n"
        Me.Pic_Customer_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Customer_n.TabIndex = 13022
        Me.Pic_Customer_n.TabStop = False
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
        Me.Tlp_Remarks.Location = New System.Drawing.Point(409, 116)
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
        cs1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        cs1.BackColor = System.Drawing.Color.DeepSkyBlue
        cs1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cs1.ForeColor = System.Drawing.Color.White
        cs1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        cs1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        cs1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = cs1
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        cs2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        cs2.BackColor = System.Drawing.SystemColors.Window
        cs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cs2.ForeColor = System.Drawing.SystemColors.ControlText
        cs2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        cs2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        cs2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_Setup.DefaultCellStyle = cs2
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        cs3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        cs3.BackColor = System.Drawing.Color.DarkGray
        cs3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cs3.ForeColor = System.Drawing.Color.White
        cs3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        cs3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        cs3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = cs3
        cs4.BackColor = System.Drawing.Color.White
        cs4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cs4.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = cs4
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
        'Rpt_RepairOrderReport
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
        Me.Name = "Rpt_RepairOrderReport"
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
        Me.Tlp_RO.ResumeLayout(False)
        Me.Tlp_RO.PerformLayout()
        Me.Tlp_Ref.ResumeLayout(False)
        Me.Tlp_Ref.PerformLayout()
        Me.Tlp_Vehicle.ResumeLayout(False)
        Me.Tlp_Vehicle.PerformLayout()
        Me.Tlp_BLT.ResumeLayout(False)
        Me.Tlp_BLT.PerformLayout()
        Me.Tlp_Repairer_n.ResumeLayout(False)
        Me.Tlp_Repairer_n.PerformLayout()
        CType(Me.Pic_Repairer_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Repairer.ResumeLayout(False)
        Me.Tlp_Repairer.PerformLayout()
        CType(Me.Pic_ProcessCont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Customer.ResumeLayout(False)
        Me.Tlp_Customer.PerformLayout()
        CType(Me.Pic_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Customer_n.ResumeLayout(False)
        Me.Tlp_Customer_n.PerformLayout()
        CType(Me.Pic_Customer_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Remarks.ResumeLayout(False)
        Me.Tlp_Remarks.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_General As System.Windows.Forms.Button
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_InvFrom As System.Windows.Forms.TextBox
    Friend WithEvents Txt_InvTo As System.Windows.Forms.TextBox
    Friend WithEvents SlcMultiCombo_Customer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Customer As System.Windows.Forms.Label
    Friend WithEvents Cmd_PartyWise As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_Date As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Ref As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Remarks As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Customer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pic_Customer As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_Customer_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Customer_n As System.Windows.Forms.Label
    Friend WithEvents Txt_Customner_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_Customer_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_Customer_n As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Vehicle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_CustName As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_BLT As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_CustCell As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Repairer_n As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_Repairer_n As System.Windows.Forms.TextBox
    Friend WithEvents Lst_Repairer_n As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pic_Repairer_n As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_Repairer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Repairer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Pic_ProcessCont As System.Windows.Forms.PictureBox
    Friend WithEvents Tlp_RO As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_RoFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_RoTo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Dt_ROFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_ROto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
