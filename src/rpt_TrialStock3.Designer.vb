Partial Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_TrialStock3))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Dt_ExpiryFrom = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Cmd_Level1Report = New System.Windows.Forms.Button()
        Me.Cmb_ShowZeroBalanced = New System.Windows.Forms.ComboBox()
        Me.Lbl_ShowZeroBalanced = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Dt_ExpiryTo = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Serial = New System.Windows.Forms.TextBox()
        Me.Cmd_Level2Report = New System.Windows.Forms.Button()
        Me.Cmd_Level3Report = New System.Windows.Forms.Button()
        Me.Cmd_Level4Report = New System.Windows.Forms.Button()
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox()
        Me.Cmd_Level4Report6Col = New System.Windows.Forms.Button()
        Me.Cmd_Level3Report6Col = New System.Windows.Forms.Button()
        Me.Cmd_Level2Report6Col = New System.Windows.Forms.Button()
        Me.Cmd_Level1Report6Col = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Cmd_Level0Report = New System.Windows.Forms.Button()
        Me.Cmd_Level0Report6Col = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_ShowValues = New System.Windows.Forms.Label()
        Me.Cmb_ShowValues = New System.Windows.Forms.ComboBox()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.Tab_Source = New System.Windows.Forms.TabControl()
        Me.Tab_SelectItem = New System.Windows.Forms.TabPage()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Tvw_COA = New System.Windows.Forms.TreeView()
        Me.Txt_Barcode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Cmd_Refresh = New System.Windows.Forms.Button()
        Me.Tab_SelectParty = New System.Windows.Forms.TabPage()
        Me.Cmb_ActiveParty = New System.Windows.Forms.ComboBox()
        Me.Tvw_Party = New System.Windows.Forms.TreeView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Party = New slcMultiCombo.slcMultiCombo()
        Me.Cmd_RefreshParty = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Location = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Location = New slcMultiCombo.slcMultiCombo()
        Me.Pic_Location = New System.Windows.Forms.PictureBox()
        Me.Tlp_Location_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Location_n = New System.Windows.Forms.Label()
        Me.Txt_Location_n = New System.Windows.Forms.TextBox()
        Me.Lst_Location_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_Location_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_DtFrom = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_DtTo = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Serial = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_ShowZeroBalanced = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_ShowValues = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_ShowQty = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ShowQty = New System.Windows.Forms.ComboBox()
        Me.Lbl_ShowQty = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ShowNegPosAll = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tlp_2Col = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_Level7Report = New System.Windows.Forms.Button()
        Me.Cmd_Level6Report = New System.Windows.Forms.Button()
        Me.Cmd_Level5Report = New System.Windows.Forms.Button()
        Me.Tlp_4Col = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_Level7Report6Col = New System.Windows.Forms.Button()
        Me.Cmd_Level6Report6Col = New System.Windows.Forms.Button()
        Me.Cmd_Level5Report6Col = New System.Windows.Forms.Button()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Cmd_Level1ReportWA = New System.Windows.Forms.Button()
        Me.Cmd_Level1Report6ColWA = New System.Windows.Forms.Button()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.Tab_Source.SuspendLayout()
        Me.Tab_SelectItem.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.Tab_SelectParty.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_Location.SuspendLayout()
        CType(Me.Pic_Location, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Location_n.SuspendLayout()
        CType(Me.Pic_Location_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_DtFrom.SuspendLayout()
        Me.Tlp_DtTo.SuspendLayout()
        Me.Tlp_Serial.SuspendLayout()
        Me.Tlp_Attrib1.SuspendLayout()
        Me.Tlp_Attrib2.SuspendLayout()
        Me.Tlp_Attrib3.SuspendLayout()
        Me.Tlp_Attrib4.SuspendLayout()
        Me.Tlp_Attrib5.SuspendLayout()
        Me.Tlp_ShowZeroBalanced.SuspendLayout()
        Me.Tlp_ShowValues.SuspendLayout()
        Me.Tlp_ShowQty.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tlp_2Col.SuspendLayout()
        Me.Tlp_4Col.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(124, 3)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.Size = New System.Drawing.Size(183, 22)
        Me.Dt_To.TabIndex = 8
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Dt_ExpiryFrom
        '
        Me.Dt_ExpiryFrom.Checked = False
        Me.Dt_ExpiryFrom.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryFrom.Location = New System.Drawing.Point(124, 3)
        Me.Dt_ExpiryFrom.Name = "Dt_ExpiryFrom"
        Me.Dt_ExpiryFrom.ShowCheckBox = True
        Me.Dt_ExpiryFrom.Size = New System.Drawing.Size(183, 22)
        Me.Dt_ExpiryFrom.TabIndex = 10
        Me.Dt_ExpiryFrom.Visible = False
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib5.TabIndex = 186
        Me.Lbl_Attrib5.Text = "Attribs"
        Me.Lbl_Attrib5.Visible = False
        '
        'Lbl_Attrib4
        '
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib4.TabIndex = 185
        Me.Lbl_Attrib4.Text = "Attribs"
        Me.Lbl_Attrib4.Visible = False
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib3.TabIndex = 184
        Me.Lbl_Attrib3.Text = "Attribs"
        Me.Lbl_Attrib3.Visible = False
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib2.TabIndex = 183
        Me.Lbl_Attrib2.Text = "Attribs"
        Me.Lbl_Attrib2.Visible = False
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_Attrib1.TabIndex = 182
        Me.Lbl_Attrib1.Text = "Expiry b/w"
        Me.Lbl_Attrib1.Visible = False
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial.TabIndex = 181
        Me.Lbl_Serial.Text = "Serial"
        Me.Lbl_Serial.Visible = False
        '
        'Cmd_Level1Report
        '
        Me.Cmd_Level1Report.AutoSize = True
        Me.Cmd_Level1Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level1Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level1Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level1Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level1Report.Location = New System.Drawing.Point(224, 3)
        Me.Cmd_Level1Report.Name = "Cmd_Level1Report"
        Me.Cmd_Level1Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level1Report.TabIndex = 1
        Me.Cmd_Level1Report.Text = " Level-&1 Report"
        Me.Cmd_Level1Report.UseVisualStyleBackColor = False
        '
        'Cmb_ShowZeroBalanced
        '
        Me.Cmb_ShowZeroBalanced.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShowZeroBalanced.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ShowZeroBalanced.FormattingEnabled = True
        Me.Cmb_ShowZeroBalanced.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_ShowZeroBalanced.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_ShowZeroBalanced.Name = "Cmb_ShowZeroBalanced"
        Me.Cmb_ShowZeroBalanced.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_ShowZeroBalanced.TabIndex = 16
        '
        'Lbl_ShowZeroBalanced
        '
        Me.Lbl_ShowZeroBalanced.AutoSize = True
        Me.Lbl_ShowZeroBalanced.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_ShowZeroBalanced.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ShowZeroBalanced.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ShowZeroBalanced.Name = "Lbl_ShowZeroBalanced"
        Me.Lbl_ShowZeroBalanced.Size = New System.Drawing.Size(83, 13)
        Me.Lbl_ShowZeroBalanced.TabIndex = 191
        Me.Lbl_ShowZeroBalanced.Text = "Show Zero Bal."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "To"
        '
        'Dt_ExpiryTo
        '
        Me.Dt_ExpiryTo.Checked = False
        Me.Dt_ExpiryTo.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryTo.Location = New System.Drawing.Point(124, 31)
        Me.Dt_ExpiryTo.Name = "Dt_ExpiryTo"
        Me.Dt_ExpiryTo.ShowCheckBox = True
        Me.Dt_ExpiryTo.Size = New System.Drawing.Size(183, 22)
        Me.Dt_ExpiryTo.TabIndex = 11
        Me.Dt_ExpiryTo.Visible = False
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(103, 44)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(185, 21)
        Me.Cmb_FiscalYear.TabIndex = 196
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(35, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(362, 45)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(292, 21)
        Me.Cmb_Companies.TabIndex = 194
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(294, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Companies"
        '
        'Txt_Serial
        '
        Me.Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Serial.Location = New System.Drawing.Point(124, 3)
        Me.Txt_Serial.Name = "Txt_Serial"
        Me.Txt_Serial.Size = New System.Drawing.Size(183, 22)
        Me.Txt_Serial.TabIndex = 9
        Me.Txt_Serial.Visible = False
        '
        'Cmd_Level2Report
        '
        Me.Cmd_Level2Report.AutoSize = True
        Me.Cmd_Level2Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level2Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level2Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level2Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level2Report.Location = New System.Drawing.Point(325, 3)
        Me.Cmd_Level2Report.Name = "Cmd_Level2Report"
        Me.Cmd_Level2Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level2Report.TabIndex = 2
        Me.Cmd_Level2Report.Text = " Level-&2 Report"
        Me.Cmd_Level2Report.UseVisualStyleBackColor = False
        '
        'Cmd_Level3Report
        '
        Me.Cmd_Level3Report.AutoSize = True
        Me.Cmd_Level3Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level3Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level3Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level3Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level3Report.Location = New System.Drawing.Point(426, 3)
        Me.Cmd_Level3Report.Name = "Cmd_Level3Report"
        Me.Cmd_Level3Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level3Report.TabIndex = 3
        Me.Cmd_Level3Report.Text = " Level-&3 Report"
        Me.Cmd_Level3Report.UseVisualStyleBackColor = False
        '
        'Cmd_Level4Report
        '
        Me.Cmd_Level4Report.AutoSize = True
        Me.Cmd_Level4Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level4Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level4Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level4Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level4Report.Location = New System.Drawing.Point(123, 53)
        Me.Cmd_Level4Report.Name = "Cmd_Level4Report"
        Me.Cmd_Level4Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level4Report.TabIndex = 4
        Me.Cmd_Level4Report.Text = " Level-&4 Report"
        Me.Cmd_Level4Report.UseVisualStyleBackColor = False
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(183, 21)
        Me.Cmb_Attrib2.TabIndex = 12
        Me.Cmb_Attrib2.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(183, 21)
        Me.Cmb_Attrib3.TabIndex = 13
        Me.Cmb_Attrib3.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(183, 21)
        Me.Cmb_Attrib4.TabIndex = 14
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(183, 21)
        Me.Cmb_Attrib5.TabIndex = 15
        Me.Cmb_Attrib5.Visible = False
        '
        'Cmd_Level4Report6Col
        '
        Me.Cmd_Level4Report6Col.AutoSize = True
        Me.Cmd_Level4Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level4Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level4Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level4Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level4Report6Col.Location = New System.Drawing.Point(123, 53)
        Me.Cmd_Level4Report6Col.Name = "Cmd_Level4Report6Col"
        Me.Cmd_Level4Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level4Report6Col.TabIndex = 210
        Me.Cmd_Level4Report6Col.Text = " Level-4 Report"
        Me.Cmd_Level4Report6Col.UseVisualStyleBackColor = False
        '
        'Cmd_Level3Report6Col
        '
        Me.Cmd_Level3Report6Col.AutoSize = True
        Me.Cmd_Level3Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level3Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level3Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level3Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level3Report6Col.Location = New System.Drawing.Point(426, 3)
        Me.Cmd_Level3Report6Col.Name = "Cmd_Level3Report6Col"
        Me.Cmd_Level3Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level3Report6Col.TabIndex = 3
        Me.Cmd_Level3Report6Col.Text = " Level-3 Report"
        Me.Cmd_Level3Report6Col.UseVisualStyleBackColor = False
        '
        'Cmd_Level2Report6Col
        '
        Me.Cmd_Level2Report6Col.AutoSize = True
        Me.Cmd_Level2Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level2Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level2Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level2Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level2Report6Col.Location = New System.Drawing.Point(325, 3)
        Me.Cmd_Level2Report6Col.Name = "Cmd_Level2Report6Col"
        Me.Cmd_Level2Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level2Report6Col.TabIndex = 2
        Me.Cmd_Level2Report6Col.Text = " Level-2 Report"
        Me.Cmd_Level2Report6Col.UseVisualStyleBackColor = False
        '
        'Cmd_Level1Report6Col
        '
        Me.Cmd_Level1Report6Col.AutoSize = True
        Me.Cmd_Level1Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level1Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level1Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level1Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level1Report6Col.Location = New System.Drawing.Point(224, 3)
        Me.Cmd_Level1Report6Col.Name = "Cmd_Level1Report6Col"
        Me.Cmd_Level1Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level1Report6Col.TabIndex = 1
        Me.Cmd_Level1Report6Col.Text = " Level-1 Report"
        Me.Cmd_Level1Report6Col.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "2 Column Reports"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 13)
        Me.Label8.TabIndex = 212
        Me.Label8.Text = "4 Column Reports"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 214
        Me.Label9.Text = "From"
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(124, 3)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(183, 22)
        Me.Dt_From.TabIndex = 7
        Me.Dt_From.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Cmd_Level0Report
        '
        Me.Cmd_Level0Report.AutoSize = True
        Me.Cmd_Level0Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level0Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level0Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level0Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level0Report.Location = New System.Drawing.Point(123, 3)
        Me.Cmd_Level0Report.Name = "Cmd_Level0Report"
        Me.Cmd_Level0Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level0Report.TabIndex = 0
        Me.Cmd_Level0Report.Text = " Level-&0 Report"
        Me.Cmd_Level0Report.UseVisualStyleBackColor = False
        '
        'Cmd_Level0Report6Col
        '
        Me.Cmd_Level0Report6Col.AutoSize = True
        Me.Cmd_Level0Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level0Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level0Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level0Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level0Report6Col.Location = New System.Drawing.Point(123, 3)
        Me.Cmd_Level0Report6Col.Name = "Cmd_Level0Report6Col"
        Me.Cmd_Level0Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level0Report6Col.TabIndex = 0
        Me.Cmd_Level0Report6Col.Text = " Level-0 Report"
        Me.Cmd_Level0Report6Col.UseVisualStyleBackColor = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1608, 34)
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
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(2, 2)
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
        Me.Tb_Main.Location = New System.Drawing.Point(1486, 0)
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
        'Lbl_ShowValues
        '
        Me.Lbl_ShowValues.AutoSize = True
        Me.Lbl_ShowValues.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_ShowValues.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ShowValues.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ShowValues.Name = "Lbl_ShowValues"
        Me.Lbl_ShowValues.Size = New System.Drawing.Size(72, 13)
        Me.Lbl_ShowValues.TabIndex = 13067
        Me.Lbl_ShowValues.Text = "Show Values"
        '
        'Cmb_ShowValues
        '
        Me.Cmb_ShowValues.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShowValues.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ShowValues.FormattingEnabled = True
        Me.Cmb_ShowValues.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_ShowValues.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_ShowValues.Name = "Cmb_ShowValues"
        Me.Cmb_ShowValues.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_ShowValues.TabIndex = 17
        '
        'Panel_Main
        '
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.Controls.Add(Me.Tab_Source)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Location = New System.Drawing.Point(5, 69)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1603, 717)
        Me.Panel_Main.TabIndex = 13068
        '
        'Tab_Source
        '
        Me.Tab_Source.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tab_Source.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_Source.Controls.Add(Me.Tab_SelectItem)
        Me.Tab_Source.Controls.Add(Me.Tab_SelectParty)
        Me.Tab_Source.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Tab_Source.Location = New System.Drawing.Point(6, 8)
        Me.Tab_Source.Name = "Tab_Source"
        Me.Tab_Source.SelectedIndex = 0
        Me.Tab_Source.Size = New System.Drawing.Size(297, 681)
        Me.Tab_Source.TabIndex = 13086
        '
        'Tab_SelectItem
        '
        Me.Tab_SelectItem.Controls.Add(Me.Cmb_Active)
        Me.Tab_SelectItem.Controls.Add(Me.Label1)
        Me.Tab_SelectItem.Controls.Add(Me.tb_ResultActions)
        Me.Tab_SelectItem.Controls.Add(Me.Tvw_COA)
        Me.Tab_SelectItem.Controls.Add(Me.Txt_Barcode)
        Me.Tab_SelectItem.Controls.Add(Me.Label2)
        Me.Tab_SelectItem.Controls.Add(Me.SlcMultiCombo_Item)
        Me.Tab_SelectItem.Controls.Add(Me.Cmd_Refresh)
        Me.Tab_SelectItem.Location = New System.Drawing.Point(4, 32)
        Me.Tab_SelectItem.Name = "Tab_SelectItem"
        Me.Tab_SelectItem.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_SelectItem.Size = New System.Drawing.Size(289, 645)
        Me.Tab_SelectItem.TabIndex = 0
        Me.Tab_SelectItem.Text = "Select Items"
        Me.Tab_SelectItem.UseVisualStyleBackColor = True
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"In-Active", "Active", "Both Active/In-Active"})
        Me.Cmb_Active.Location = New System.Drawing.Point(8, 83)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(211, 21)
        Me.Cmb_Active.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Select by Model No./&Barcode:"
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.Tb_StatusTotalCount, Me.ToolStripLabel1, Me.Tb_StatusSelectedCount, Me.ToolStripLabel3})
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 617)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(283, 25)
        Me.tb_ResultActions.TabIndex = 13073
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll
        '
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll.Text = "Select &All"
        '
        'Tb_ActionSelectNone
        '
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone.Text = "Select N&one"
        '
        'Tb_StatusTotalCount
        '
        Me.Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusTotalCount.Image = CType(resources.GetObject("Tb_StatusTotalCount.Image"), System.Drawing.Image)
        Me.Tb_StatusTotalCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusTotalCount.Name = "Tb_StatusTotalCount"
        Me.Tb_StatusTotalCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusTotalCount.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Image = CType(resources.GetObject("ToolStripLabel1.Image"), System.Drawing.Image)
        Me.ToolStripLabel1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel1.Text = "of"
        '
        'Tb_StatusSelectedCount
        '
        Me.Tb_StatusSelectedCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelectedCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusSelectedCount.Text = "0"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel3.Image = CType(resources.GetObject("ToolStripLabel3.Image"), System.Drawing.Image)
        Me.ToolStripLabel3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel3.Text = "Selected :"
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tvw_COA.CheckBoxes = True
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Tvw_COA.Location = New System.Drawing.Point(4, 110)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(280, 498)
        Me.Tvw_COA.TabIndex = 11
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Barcode.Location = New System.Drawing.Point(7, 18)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(4, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Select by &Name"
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(7, 58)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 8
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(225, 81)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(59, 25)
        Me.Cmd_Refresh.TabIndex = 10
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'Tab_SelectParty
        '
        Me.Tab_SelectParty.Controls.Add(Me.Cmb_ActiveParty)
        Me.Tab_SelectParty.Controls.Add(Me.Tvw_Party)
        Me.Tab_SelectParty.Controls.Add(Me.Label10)
        Me.Tab_SelectParty.Controls.Add(Me.SlcMultiCombo_Party)
        Me.Tab_SelectParty.Controls.Add(Me.Cmd_RefreshParty)
        Me.Tab_SelectParty.Location = New System.Drawing.Point(4, 32)
        Me.Tab_SelectParty.Name = "Tab_SelectParty"
        Me.Tab_SelectParty.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_SelectParty.Size = New System.Drawing.Size(289, 645)
        Me.Tab_SelectParty.TabIndex = 1
        Me.Tab_SelectParty.Text = "Select Party"
        Me.Tab_SelectParty.UseVisualStyleBackColor = True
        '
        'Cmb_ActiveParty
        '
        Me.Cmb_ActiveParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ActiveParty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ActiveParty.FormattingEnabled = True
        Me.Cmb_ActiveParty.Items.AddRange(New Object() {"In-Active", "Active", "Both Active/In-Active"})
        Me.Cmb_ActiveParty.Location = New System.Drawing.Point(8, 48)
        Me.Cmb_ActiveParty.Name = "Cmb_ActiveParty"
        Me.Cmb_ActiveParty.Size = New System.Drawing.Size(211, 21)
        Me.Cmb_ActiveParty.TabIndex = 14
        '
        'Tvw_Party
        '
        Me.Tvw_Party.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tvw_Party.CheckBoxes = True
        Me.Tvw_Party.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Tvw_Party.Location = New System.Drawing.Point(4, 75)
        Me.Tvw_Party.Name = "Tvw_Party"
        Me.Tvw_Party.Size = New System.Drawing.Size(280, 327)
        Me.Tvw_Party.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(4, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Select by &Name"
        '
        'SlcMultiCombo_Party
        '
        Me.SlcMultiCombo_Party.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Party.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Party.Location = New System.Drawing.Point(7, 23)
        Me.SlcMultiCombo_Party.MyId = ""
        Me.SlcMultiCombo_Party.MyText = ""
        Me.SlcMultiCombo_Party.Name = "SlcMultiCombo_Party"
        Me.SlcMultiCombo_Party.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Party.TabIndex = 13
        '
        'Cmd_RefreshParty
        '
        Me.Cmd_RefreshParty.AutoSize = True
        Me.Cmd_RefreshParty.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_RefreshParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RefreshParty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RefreshParty.ForeColor = System.Drawing.Color.White
        Me.Cmd_RefreshParty.Location = New System.Drawing.Point(225, 46)
        Me.Cmd_RefreshParty.Name = "Cmd_RefreshParty"
        Me.Cmd_RefreshParty.Size = New System.Drawing.Size(59, 25)
        Me.Cmd_RefreshParty.TabIndex = 15
        Me.Cmd_RefreshParty.Text = "&Refresh"
        Me.Cmd_RefreshParty.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Location)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Location_n)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_DtFrom)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_DtTo)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Serial)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Attrib1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Attrib2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Attrib3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Attrib4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Attrib5)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_ShowZeroBalanced)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_ShowValues)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_ShowQty)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_2Col)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_4Col)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(308, 13)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1283, 436)
        Me.FlowLayoutPanel1.TabIndex = 13076
        '
        'Tlp_Location
        '
        Me.Tlp_Location.AutoSize = True
        Me.Tlp_Location.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Location.ColumnCount = 3
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Location.Controls.Add(Me.Lbl_Location, 0, 0)
        Me.Tlp_Location.Controls.Add(Me.SlcMultiCombo_Location, 1, 0)
        Me.Tlp_Location.Controls.Add(Me.Pic_Location, 2, 0)
        Me.Tlp_Location.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_Location.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Location.Name = "Tlp_Location"
        Me.Tlp_Location.RowCount = 1
        Me.Tlp_Location.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Location.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Location.TabIndex = 30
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
        Me.Lbl_Location.TabIndex = 181
        Me.Lbl_Location.Text = "Location"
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
        Me.SlcMultiCombo_Location.TabIndex = 7
        '
        'Pic_Location
        '
        Me.Pic_Location.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_Location.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Location.Name = "Pic_Location"
        Me.Pic_Location.Size = New System.Drawing.Size(19, 20)
        Me.Pic_Location.TabIndex = 13022
        Me.Pic_Location.TabStop = False
        '
        'Tlp_Location_n
        '
        Me.Tlp_Location_n.AutoSize = True
        Me.Tlp_Location_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Location_n.ColumnCount = 3
        Me.Tlp_Location_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Location_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Location_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Location_n.Controls.Add(Me.Lbl_Location_n, 0, 0)
        Me.Tlp_Location_n.Controls.Add(Me.Txt_Location_n, 1, 0)
        Me.Tlp_Location_n.Controls.Add(Me.Lst_Location_n, 1, 1)
        Me.Tlp_Location_n.Controls.Add(Me.Pic_Location_n, 2, 0)
        Me.Tlp_Location_n.Location = New System.Drawing.Point(0, 30)
        Me.Tlp_Location_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Location_n.Name = "Tlp_Location_n"
        Me.Tlp_Location_n.RowCount = 2
        Me.Tlp_Location_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Location_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Location_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Location_n.TabIndex = 31
        Me.Tlp_Location_n.Visible = False
        '
        'Lbl_Location_n
        '
        Me.Lbl_Location_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Location_n.AutoSize = True
        Me.Lbl_Location_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Location_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Location_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Location_n.Name = "Lbl_Location_n"
        Me.Lbl_Location_n.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Location_n.TabIndex = 13013
        Me.Lbl_Location_n.Text = "Location"
        '
        'Txt_Location_n
        '
        Me.Txt_Location_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Location_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Location_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Location_n.Name = "Txt_Location_n"
        Me.Txt_Location_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Location_n.TabIndex = 0
        '
        'Lst_Location_n
        '
        Me.Lst_Location_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Location_n.FormattingEnabled = True
        Me.Lst_Location_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Location_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Location_n.Name = "Lst_Location_n"
        Me.Lst_Location_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Location_n.TabIndex = 1
        '
        'Pic_Location_n
        '
        Me.Pic_Location_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Location_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Location_n.Name = "Pic_Location_n"
        Me.Pic_Location_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Location_n.TabIndex = 13022
        Me.Pic_Location_n.TabStop = False
        '
        'Tlp_DtFrom
        '
        Me.Tlp_DtFrom.AutoSize = True
        Me.Tlp_DtFrom.ColumnCount = 3
        Me.Tlp_DtFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_DtFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_DtFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_DtFrom.Controls.Add(Me.Label9, 0, 0)
        Me.Tlp_DtFrom.Controls.Add(Me.Dt_From, 2, 0)
        Me.Tlp_DtFrom.Location = New System.Drawing.Point(0, 146)
        Me.Tlp_DtFrom.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DtFrom.Name = "Tlp_DtFrom"
        Me.Tlp_DtFrom.RowCount = 1
        Me.Tlp_DtFrom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_DtFrom.Size = New System.Drawing.Size(310, 28)
        Me.Tlp_DtFrom.TabIndex = 1
        '
        'Tlp_DtTo
        '
        Me.Tlp_DtTo.AutoSize = True
        Me.Tlp_DtTo.ColumnCount = 3
        Me.Tlp_DtTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_DtTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_DtTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_DtTo.Controls.Add(Me.Label4, 0, 0)
        Me.Tlp_DtTo.Controls.Add(Me.Dt_To, 2, 0)
        Me.Tlp_DtTo.Location = New System.Drawing.Point(0, 174)
        Me.Tlp_DtTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DtTo.Name = "Tlp_DtTo"
        Me.Tlp_DtTo.RowCount = 1
        Me.Tlp_DtTo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_DtTo.Size = New System.Drawing.Size(310, 28)
        Me.Tlp_DtTo.TabIndex = 2
        '
        'Tlp_Serial
        '
        Me.Tlp_Serial.AutoSize = True
        Me.Tlp_Serial.ColumnCount = 3
        Me.Tlp_Serial.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Serial.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_Serial.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Serial.Controls.Add(Me.Txt_Serial, 2, 0)
        Me.Tlp_Serial.Controls.Add(Me.Lbl_Serial, 0, 0)
        Me.Tlp_Serial.Location = New System.Drawing.Point(0, 202)
        Me.Tlp_Serial.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Serial.Name = "Tlp_Serial"
        Me.Tlp_Serial.RowCount = 1
        Me.Tlp_Serial.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Serial.Size = New System.Drawing.Size(310, 28)
        Me.Tlp_Serial.TabIndex = 3
        '
        'Tlp_Attrib1
        '
        Me.Tlp_Attrib1.AutoSize = True
        Me.Tlp_Attrib1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Attrib1.ColumnCount = 3
        Me.Tlp_Attrib1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_Attrib1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Attrib1.Controls.Add(Me.Dt_ExpiryFrom, 2, 0)
        Me.Tlp_Attrib1.Controls.Add(Me.Lbl_Attrib1, 0, 0)
        Me.Tlp_Attrib1.Controls.Add(Me.Dt_ExpiryTo, 2, 1)
        Me.Tlp_Attrib1.Location = New System.Drawing.Point(0, 230)
        Me.Tlp_Attrib1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib1.Name = "Tlp_Attrib1"
        Me.Tlp_Attrib1.RowCount = 2
        Me.Tlp_Attrib1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Attrib1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Attrib1.Size = New System.Drawing.Size(310, 56)
        Me.Tlp_Attrib1.TabIndex = 4
        '
        'Tlp_Attrib2
        '
        Me.Tlp_Attrib2.AutoSize = True
        Me.Tlp_Attrib2.ColumnCount = 3
        Me.Tlp_Attrib2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_Attrib2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Attrib2.Controls.Add(Me.Cmb_Attrib2, 2, 0)
        Me.Tlp_Attrib2.Controls.Add(Me.Lbl_Attrib2, 0, 0)
        Me.Tlp_Attrib2.Location = New System.Drawing.Point(0, 286)
        Me.Tlp_Attrib2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib2.Name = "Tlp_Attrib2"
        Me.Tlp_Attrib2.RowCount = 1
        Me.Tlp_Attrib2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Attrib2.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_Attrib2.TabIndex = 5
        '
        'Tlp_Attrib3
        '
        Me.Tlp_Attrib3.AutoSize = True
        Me.Tlp_Attrib3.ColumnCount = 3
        Me.Tlp_Attrib3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_Attrib3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Attrib3.Controls.Add(Me.Lbl_Attrib3, 0, 0)
        Me.Tlp_Attrib3.Controls.Add(Me.Cmb_Attrib3, 2, 0)
        Me.Tlp_Attrib3.Location = New System.Drawing.Point(0, 313)
        Me.Tlp_Attrib3.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib3.Name = "Tlp_Attrib3"
        Me.Tlp_Attrib3.RowCount = 1
        Me.Tlp_Attrib3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Attrib3.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_Attrib3.TabIndex = 6
        '
        'Tlp_Attrib4
        '
        Me.Tlp_Attrib4.AutoSize = True
        Me.Tlp_Attrib4.ColumnCount = 3
        Me.Tlp_Attrib4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_Attrib4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Attrib4.Controls.Add(Me.Cmb_Attrib4, 2, 0)
        Me.Tlp_Attrib4.Controls.Add(Me.Lbl_Attrib4, 0, 0)
        Me.Tlp_Attrib4.Location = New System.Drawing.Point(0, 340)
        Me.Tlp_Attrib4.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib4.Name = "Tlp_Attrib4"
        Me.Tlp_Attrib4.RowCount = 1
        Me.Tlp_Attrib4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Attrib4.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_Attrib4.TabIndex = 7
        '
        'Tlp_Attrib5
        '
        Me.Tlp_Attrib5.AutoSize = True
        Me.Tlp_Attrib5.ColumnCount = 3
        Me.Tlp_Attrib5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_Attrib5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Attrib5.Controls.Add(Me.Cmb_Attrib5, 2, 0)
        Me.Tlp_Attrib5.Controls.Add(Me.Lbl_Attrib5, 0, 0)
        Me.Tlp_Attrib5.Location = New System.Drawing.Point(0, 367)
        Me.Tlp_Attrib5.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib5.Name = "Tlp_Attrib5"
        Me.Tlp_Attrib5.RowCount = 1
        Me.Tlp_Attrib5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Attrib5.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_Attrib5.TabIndex = 8
        '
        'Tlp_ShowZeroBalanced
        '
        Me.Tlp_ShowZeroBalanced.AutoSize = True
        Me.Tlp_ShowZeroBalanced.ColumnCount = 3
        Me.Tlp_ShowZeroBalanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ShowZeroBalanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_ShowZeroBalanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_ShowZeroBalanced.Controls.Add(Me.Cmb_ShowZeroBalanced, 2, 0)
        Me.Tlp_ShowZeroBalanced.Controls.Add(Me.Lbl_ShowZeroBalanced, 0, 0)
        Me.Tlp_ShowZeroBalanced.Location = New System.Drawing.Point(0, 394)
        Me.Tlp_ShowZeroBalanced.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ShowZeroBalanced.Name = "Tlp_ShowZeroBalanced"
        Me.Tlp_ShowZeroBalanced.RowCount = 1
        Me.Tlp_ShowZeroBalanced.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_ShowZeroBalanced.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_ShowZeroBalanced.TabIndex = 9
        '
        'Tlp_ShowValues
        '
        Me.Tlp_ShowValues.AutoSize = True
        Me.Tlp_ShowValues.ColumnCount = 3
        Me.Tlp_ShowValues.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ShowValues.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_ShowValues.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_ShowValues.Controls.Add(Me.Cmb_ShowValues, 2, 0)
        Me.Tlp_ShowValues.Controls.Add(Me.Lbl_ShowValues, 0, 0)
        Me.Tlp_ShowValues.Location = New System.Drawing.Point(409, 0)
        Me.Tlp_ShowValues.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ShowValues.Name = "Tlp_ShowValues"
        Me.Tlp_ShowValues.RowCount = 1
        Me.Tlp_ShowValues.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_ShowValues.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_ShowValues.TabIndex = 10
        '
        'Tlp_ShowQty
        '
        Me.Tlp_ShowQty.AutoSize = True
        Me.Tlp_ShowQty.ColumnCount = 3
        Me.Tlp_ShowQty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ShowQty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_ShowQty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_ShowQty.Controls.Add(Me.Cmb_ShowQty, 2, 0)
        Me.Tlp_ShowQty.Controls.Add(Me.Lbl_ShowQty, 0, 0)
        Me.Tlp_ShowQty.Location = New System.Drawing.Point(409, 27)
        Me.Tlp_ShowQty.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ShowQty.Name = "Tlp_ShowQty"
        Me.Tlp_ShowQty.RowCount = 1
        Me.Tlp_ShowQty.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_ShowQty.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_ShowQty.TabIndex = 11
        '
        'Cmb_ShowQty
        '
        Me.Cmb_ShowQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShowQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ShowQty.FormattingEnabled = True
        Me.Cmb_ShowQty.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_ShowQty.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_ShowQty.Name = "Cmb_ShowQty"
        Me.Cmb_ShowQty.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_ShowQty.TabIndex = 18
        '
        'Lbl_ShowQty
        '
        Me.Lbl_ShowQty.AutoSize = True
        Me.Lbl_ShowQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_ShowQty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ShowQty.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ShowQty.Name = "Lbl_ShowQty"
        Me.Lbl_ShowQty.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_ShowQty.TabIndex = 13075
        Me.Lbl_ShowQty.Text = "Show Qty."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_ShowNegPosAll, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(409, 54)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(310, 27)
        Me.TableLayoutPanel1.TabIndex = 32
        '
        'Cmb_ShowNegPosAll
        '
        Me.Cmb_ShowNegPosAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShowNegPosAll.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ShowNegPosAll.FormattingEnabled = True
        Me.Cmb_ShowNegPosAll.Items.AddRange(New Object() {"All", "Negative Balances", "Positive Balances"})
        Me.Cmb_ShowNegPosAll.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_ShowNegPosAll.Name = "Cmb_ShowNegPosAll"
        Me.Cmb_ShowNegPosAll.Size = New System.Drawing.Size(134, 21)
        Me.Cmb_ShowNegPosAll.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 13075
        Me.Label3.Text = "Show (-)/(+)/(all)"
        '
        'Tlp_2Col
        '
        Me.Tlp_2Col.AutoSize = True
        Me.Tlp_2Col.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_2Col.ColumnCount = 6
        Me.Tlp_2Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_2Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_2Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_2Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_2Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_2Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level7Report, 4, 1)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level6Report, 3, 1)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level5Report, 2, 1)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level0Report, 1, 0)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level1Report, 2, 0)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level2Report, 3, 0)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level3Report, 4, 0)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level4Report, 1, 1)
        Me.Tlp_2Col.Controls.Add(Me.Label7, 0, 0)
        Me.Tlp_2Col.Controls.Add(Me.Cmd_Level1ReportWA, 5, 0)
        Me.Tlp_2Col.Location = New System.Drawing.Point(409, 81)
        Me.Tlp_2Col.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_2Col.Name = "Tlp_2Col"
        Me.Tlp_2Col.RowCount = 2
        Me.Tlp_2Col.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_2Col.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_2Col.Size = New System.Drawing.Size(574, 81)
        Me.Tlp_2Col.TabIndex = 19
        '
        'Cmd_Level7Report
        '
        Me.Cmd_Level7Report.AutoSize = True
        Me.Cmd_Level7Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level7Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level7Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level7Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level7Report.Location = New System.Drawing.Point(426, 53)
        Me.Cmd_Level7Report.Name = "Cmd_Level7Report"
        Me.Cmd_Level7Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level7Report.TabIndex = 7
        Me.Cmd_Level7Report.Text = " Level-&7 Report"
        Me.Cmd_Level7Report.UseVisualStyleBackColor = False
        '
        'Cmd_Level6Report
        '
        Me.Cmd_Level6Report.AutoSize = True
        Me.Cmd_Level6Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level6Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level6Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level6Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level6Report.Location = New System.Drawing.Point(325, 53)
        Me.Cmd_Level6Report.Name = "Cmd_Level6Report"
        Me.Cmd_Level6Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level6Report.TabIndex = 6
        Me.Cmd_Level6Report.Text = " Level-&6 Report"
        Me.Cmd_Level6Report.UseVisualStyleBackColor = False
        '
        'Cmd_Level5Report
        '
        Me.Cmd_Level5Report.AutoSize = True
        Me.Cmd_Level5Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level5Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level5Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level5Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level5Report.Location = New System.Drawing.Point(224, 53)
        Me.Cmd_Level5Report.Name = "Cmd_Level5Report"
        Me.Cmd_Level5Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level5Report.TabIndex = 5
        Me.Cmd_Level5Report.Text = " Level-&5 Report"
        Me.Cmd_Level5Report.UseVisualStyleBackColor = False
        '
        'Tlp_4Col
        '
        Me.Tlp_4Col.AutoSize = True
        Me.Tlp_4Col.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_4Col.ColumnCount = 6
        Me.Tlp_4Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_4Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_4Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_4Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_4Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_4Col.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level7Report6Col, 4, 1)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level6Report6Col, 3, 1)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level5Report6Col, 2, 1)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level0Report6Col, 1, 0)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level1Report6Col, 2, 0)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level2Report6Col, 3, 0)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level3Report6Col, 4, 0)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level4Report6Col, 1, 1)
        Me.Tlp_4Col.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_4Col.Controls.Add(Me.Cmd_Level1Report6ColWA, 5, 0)
        Me.Tlp_4Col.Location = New System.Drawing.Point(409, 162)
        Me.Tlp_4Col.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_4Col.Name = "Tlp_4Col"
        Me.Tlp_4Col.RowCount = 2
        Me.Tlp_4Col.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_4Col.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_4Col.Size = New System.Drawing.Size(574, 81)
        Me.Tlp_4Col.TabIndex = 20
        '
        'Cmd_Level7Report6Col
        '
        Me.Cmd_Level7Report6Col.AutoSize = True
        Me.Cmd_Level7Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level7Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level7Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level7Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level7Report6Col.Location = New System.Drawing.Point(426, 53)
        Me.Cmd_Level7Report6Col.Name = "Cmd_Level7Report6Col"
        Me.Cmd_Level7Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level7Report6Col.TabIndex = 219
        Me.Cmd_Level7Report6Col.Text = " Level-4 Report"
        Me.Cmd_Level7Report6Col.UseVisualStyleBackColor = False
        '
        'Cmd_Level6Report6Col
        '
        Me.Cmd_Level6Report6Col.AutoSize = True
        Me.Cmd_Level6Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level6Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level6Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level6Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level6Report6Col.Location = New System.Drawing.Point(325, 53)
        Me.Cmd_Level6Report6Col.Name = "Cmd_Level6Report6Col"
        Me.Cmd_Level6Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level6Report6Col.TabIndex = 218
        Me.Cmd_Level6Report6Col.Text = " Level-4 Report"
        Me.Cmd_Level6Report6Col.UseVisualStyleBackColor = False
        '
        'Cmd_Level5Report6Col
        '
        Me.Cmd_Level5Report6Col.AutoSize = True
        Me.Cmd_Level5Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level5Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level5Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level5Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level5Report6Col.Location = New System.Drawing.Point(224, 53)
        Me.Cmd_Level5Report6Col.Name = "Cmd_Level5Report6Col"
        Me.Cmd_Level5Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level5Report6Col.TabIndex = 217
        Me.Cmd_Level5Report6Col.Text = " Level-4 Report"
        Me.Cmd_Level5Report6Col.UseVisualStyleBackColor = False
        '
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(1091, 45)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13069
        Me.Panel_Setup.Visible = False
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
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
        'Cmd_Level1ReportWA
        '
        Me.Cmd_Level1ReportWA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Level1ReportWA.AutoSize = True
        Me.Cmd_Level1ReportWA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Level1ReportWA.BackColor = System.Drawing.Color.Green
        Me.Cmd_Level1ReportWA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level1ReportWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Level1ReportWA.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level1ReportWA.Image = My.Resources.Resources.WA_36
        Me.Cmd_Level1ReportWA.Location = New System.Drawing.Point(527, 3)
        Me.Cmd_Level1ReportWA.Name = "Cmd_Level1ReportWA"
        Me.Cmd_Level1ReportWA.Size = New System.Drawing.Size(44, 44)
        Me.Cmd_Level1ReportWA.TabIndex = 13087
        Me.Cmd_Level1ReportWA.UseVisualStyleBackColor = False
        '
        'Cmd_Level1Report6ColWA
        '
        Me.Cmd_Level1Report6ColWA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Level1Report6ColWA.AutoSize = True
        Me.Cmd_Level1Report6ColWA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Level1Report6ColWA.BackColor = System.Drawing.Color.Green
        Me.Cmd_Level1Report6ColWA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level1Report6ColWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Level1Report6ColWA.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level1Report6ColWA.Image = My.Resources.Resources.WA_36
        Me.Cmd_Level1Report6ColWA.Location = New System.Drawing.Point(527, 3)
        Me.Cmd_Level1Report6ColWA.Name = "Cmd_Level1Report6ColWA"
        Me.Cmd_Level1Report6ColWA.Size = New System.Drawing.Size(44, 44)
        Me.Cmd_Level1Report6ColWA.TabIndex = 13087
        Me.Cmd_Level1Report6ColWA.UseVisualStyleBackColor = False
        '
        'rpt_TrialStock3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1608, 798)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_TrialStock3"
        Me.Text = "s"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.Tab_Source.ResumeLayout(False)
        Me.Tab_SelectItem.ResumeLayout(False)
        Me.Tab_SelectItem.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.Tab_SelectParty.ResumeLayout(False)
        Me.Tab_SelectParty.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_Location.ResumeLayout(False)
        Me.Tlp_Location.PerformLayout()
        CType(Me.Pic_Location, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Location_n.ResumeLayout(False)
        Me.Tlp_Location_n.PerformLayout()
        CType(Me.Pic_Location_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_DtFrom.ResumeLayout(False)
        Me.Tlp_DtFrom.PerformLayout()
        Me.Tlp_DtTo.ResumeLayout(False)
        Me.Tlp_DtTo.PerformLayout()
        Me.Tlp_Serial.ResumeLayout(False)
        Me.Tlp_Serial.PerformLayout()
        Me.Tlp_Attrib1.ResumeLayout(False)
        Me.Tlp_Attrib1.PerformLayout()
        Me.Tlp_Attrib2.ResumeLayout(False)
        Me.Tlp_Attrib2.PerformLayout()
        Me.Tlp_Attrib3.ResumeLayout(False)
        Me.Tlp_Attrib3.PerformLayout()
        Me.Tlp_Attrib4.ResumeLayout(False)
        Me.Tlp_Attrib4.PerformLayout()
        Me.Tlp_Attrib5.ResumeLayout(False)
        Me.Tlp_Attrib5.PerformLayout()
        Me.Tlp_ShowZeroBalanced.ResumeLayout(False)
        Me.Tlp_ShowZeroBalanced.PerformLayout()
        Me.Tlp_ShowValues.ResumeLayout(False)
        Me.Tlp_ShowValues.PerformLayout()
        Me.Tlp_ShowQty.ResumeLayout(False)
        Me.Tlp_ShowQty.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tlp_2Col.ResumeLayout(False)
        Me.Tlp_2Col.PerformLayout()
        Me.Tlp_4Col.ResumeLayout(False)
        Me.Tlp_4Col.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
