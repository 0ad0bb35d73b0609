Partial Class rpt_TrialStock
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_TrialStock))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Dt_To = New System.Windows.Forms.DateTimePicker
        Me.Tvw_COA = New System.Windows.Forms.TreeView
        Me.Txt_Barcode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo
        Me.Dt_ExpiryFrom = New System.Windows.Forms.DateTimePicker
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label
        Me.Lbl_Serial = New System.Windows.Forms.Label
        Me.Cmd_Level1Report = New System.Windows.Forms.Button
        Me.Cmb_ShowZeroBalanced = New System.Windows.Forms.ComboBox
        Me.Lbl_ShowZeroBalanced = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Dt_ExpiryTo = New System.Windows.Forms.DateTimePicker
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Cmd_Refresh = New System.Windows.Forms.Button
        Me.Txt_Serial = New System.Windows.Forms.TextBox
        Me.Cmd_Level2Report = New System.Windows.Forms.Button
        Me.Cmd_Level3Report = New System.Windows.Forms.Button
        Me.Cmd_Level4Report = New System.Windows.Forms.Button
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox
        Me.Cmd_Level4Report6Col = New System.Windows.Forms.Button
        Me.Cmd_Level3Report6Col = New System.Windows.Forms.Button
        Me.Cmd_Level2Report6Col = New System.Windows.Forms.Button
        Me.Cmd_Level1Report6Col = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Dt_From = New System.Windows.Forms.DateTimePicker
        Me.Cmd_Level0Report = New System.Windows.Forms.Button
        Me.Cmd_Level0Report6Col = New System.Windows.Forms.Button
        Me.Lbl_FormCaption = New System.Windows.Forms.Label
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button
        Me.Tb_Main = New System.Windows.Forms.ToolStrip
        Me.tb_Close = New System.Windows.Forms.ToolStripButton
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton
        Me.Lbl_ShowValues = New System.Windows.Forms.Label
        Me.Cmb_ShowValues = New System.Windows.Forms.ComboBox
        Me.Panel_Main = New System.Windows.Forms.Panel
        Me.Cmb_Active = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Cmb_ShowQty = New System.Windows.Forms.ComboBox
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Cmd_Level7Report6Col = New System.Windows.Forms.Button
        Me.Cmd_Level6Report6Col = New System.Windows.Forms.Button
        Me.Cmd_Level5Report6Col = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Cmd_Level7Report = New System.Windows.Forms.Button
        Me.Cmd_Level6Report = New System.Windows.Forms.Button
        Me.Cmd_Level5Report = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Chk_Location = New System.Windows.Forms.CheckBox
        Me.Cmb_Location = New System.Windows.Forms.ComboBox
        Me.Panel_Setup = New System.Windows.Forms.Panel
        Me.Grd_Setup = New System.Windows.Forms.DataGridView
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(405, 89)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.Size = New System.Drawing.Size(202, 22)
        Me.Dt_To.TabIndex = 8
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tvw_COA.CheckBoxes = True
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Tvw_COA.Location = New System.Drawing.Point(3, 114)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(280, 335)
        Me.Tvw_COA.TabIndex = 4
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Barcode.Location = New System.Drawing.Point(6, 22)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Product &Barcode:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Select by &Name"
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(6, 62)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 1
        '
        'Dt_ExpiryFrom
        '
        Me.Dt_ExpiryFrom.Checked = False
        Me.Dt_ExpiryFrom.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryFrom.Location = New System.Drawing.Point(405, 141)
        Me.Dt_ExpiryFrom.Name = "Dt_ExpiryFrom"
        Me.Dt_ExpiryFrom.ShowCheckBox = True
        Me.Dt_ExpiryFrom.Size = New System.Drawing.Size(202, 22)
        Me.Dt_ExpiryFrom.TabIndex = 10
        Me.Dt_ExpiryFrom.Visible = False
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(317, 254)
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
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(317, 233)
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
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(317, 212)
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
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(317, 191)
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
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(318, 145)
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
        Me.Lbl_Serial.Location = New System.Drawing.Point(317, 117)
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
        Me.Cmd_Level1Report.Location = New System.Drawing.Point(104, 3)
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
        Me.Cmb_ShowZeroBalanced.Location = New System.Drawing.Point(405, 279)
        Me.Cmb_ShowZeroBalanced.Name = "Cmb_ShowZeroBalanced"
        Me.Cmb_ShowZeroBalanced.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_ShowZeroBalanced.TabIndex = 16
        '
        'Lbl_ShowZeroBalanced
        '
        Me.Lbl_ShowZeroBalanced.AutoSize = True
        Me.Lbl_ShowZeroBalanced.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_ShowZeroBalanced.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ShowZeroBalanced.Location = New System.Drawing.Point(318, 282)
        Me.Lbl_ShowZeroBalanced.Name = "Lbl_ShowZeroBalanced"
        Me.Lbl_ShowZeroBalanced.Size = New System.Drawing.Size(84, 13)
        Me.Lbl_ShowZeroBalanced.TabIndex = 191
        Me.Lbl_ShowZeroBalanced.Text = "Show Zero Bal."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(317, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "To"
        '
        'Dt_ExpiryTo
        '
        Me.Dt_ExpiryTo.Checked = False
        Me.Dt_ExpiryTo.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryTo.Location = New System.Drawing.Point(405, 162)
        Me.Dt_ExpiryTo.Name = "Dt_ExpiryTo"
        Me.Dt_ExpiryTo.ShowCheckBox = True
        Me.Dt_ExpiryTo.Size = New System.Drawing.Size(202, 22)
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
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(224, 85)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(59, 25)
        Me.Cmd_Refresh.TabIndex = 3
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'Txt_Serial
        '
        Me.Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Serial.Location = New System.Drawing.Point(405, 114)
        Me.Txt_Serial.Name = "Txt_Serial"
        Me.Txt_Serial.Size = New System.Drawing.Size(202, 22)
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
        Me.Cmd_Level2Report.Location = New System.Drawing.Point(205, 3)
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
        Me.Cmd_Level3Report.Location = New System.Drawing.Point(306, 3)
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
        Me.Cmd_Level4Report.Location = New System.Drawing.Point(3, 34)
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
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(405, 188)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib2.TabIndex = 12
        Me.Cmb_Attrib2.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(405, 209)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib3.TabIndex = 13
        Me.Cmb_Attrib3.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(405, 230)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib4.TabIndex = 14
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(405, 251)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(202, 21)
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
        Me.Cmd_Level4Report6Col.Location = New System.Drawing.Point(3, 34)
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
        Me.Cmd_Level3Report6Col.Location = New System.Drawing.Point(306, 3)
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
        Me.Cmd_Level2Report6Col.Location = New System.Drawing.Point(205, 3)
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
        Me.Cmd_Level1Report6Col.Location = New System.Drawing.Point(104, 3)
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
        Me.Label7.Location = New System.Drawing.Point(300, 365)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "2 Column Reports"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(295, 432)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 13)
        Me.Label8.TabIndex = 212
        Me.Label8.Text = "4 Column Reports"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(317, 70)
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
        Me.Dt_From.Location = New System.Drawing.Point(405, 68)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(202, 22)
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
        Me.Cmd_Level0Report.Location = New System.Drawing.Point(3, 3)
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
        Me.Cmd_Level0Report6Col.Location = New System.Drawing.Point(3, 3)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1144, 34)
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
        Me.Tb_Main.Location = New System.Drawing.Point(1022, -2)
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
        Me.Lbl_ShowValues.Location = New System.Drawing.Point(318, 309)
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
        Me.Cmb_ShowValues.Location = New System.Drawing.Point(405, 305)
        Me.Cmb_ShowValues.Name = "Cmb_ShowValues"
        Me.Cmb_ShowValues.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_ShowValues.TabIndex = 17
        '
        'Panel_Main
        '
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.Controls.Add(Me.Cmb_Active)
        Me.Panel_Main.Controls.Add(Me.Label3)
        Me.Panel_Main.Controls.Add(Me.Cmb_ShowQty)
        Me.Panel_Main.Controls.Add(Me.tb_ResultActions)
        Me.Panel_Main.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel_Main.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.Label11)
        Me.Panel_Main.Controls.Add(Me.Chk_Location)
        Me.Panel_Main.Controls.Add(Me.Cmb_Location)
        Me.Panel_Main.Controls.Add(Me.Label1)
        Me.Panel_Main.Controls.Add(Me.Lbl_ShowValues)
        Me.Panel_Main.Controls.Add(Me.Dt_To)
        Me.Panel_Main.Controls.Add(Me.Cmb_ShowValues)
        Me.Panel_Main.Controls.Add(Me.Tvw_COA)
        Me.Panel_Main.Controls.Add(Me.Txt_Barcode)
        Me.Panel_Main.Controls.Add(Me.Label2)
        Me.Panel_Main.Controls.Add(Me.SlcMultiCombo_Item)
        Me.Panel_Main.Controls.Add(Me.Lbl_Serial)
        Me.Panel_Main.Controls.Add(Me.Lbl_Attrib1)
        Me.Panel_Main.Controls.Add(Me.Label9)
        Me.Panel_Main.Controls.Add(Me.Lbl_Attrib2)
        Me.Panel_Main.Controls.Add(Me.Dt_From)
        Me.Panel_Main.Controls.Add(Me.Lbl_Attrib3)
        Me.Panel_Main.Controls.Add(Me.Label8)
        Me.Panel_Main.Controls.Add(Me.Lbl_Attrib4)
        Me.Panel_Main.Controls.Add(Me.Label7)
        Me.Panel_Main.Controls.Add(Me.Lbl_Attrib5)
        Me.Panel_Main.Controls.Add(Me.Dt_ExpiryFrom)
        Me.Panel_Main.Controls.Add(Me.Cmb_ShowZeroBalanced)
        Me.Panel_Main.Controls.Add(Me.Lbl_ShowZeroBalanced)
        Me.Panel_Main.Controls.Add(Me.Cmb_Attrib5)
        Me.Panel_Main.Controls.Add(Me.Label4)
        Me.Panel_Main.Controls.Add(Me.Cmb_Attrib4)
        Me.Panel_Main.Controls.Add(Me.Dt_ExpiryTo)
        Me.Panel_Main.Controls.Add(Me.Cmb_Attrib3)
        Me.Panel_Main.Controls.Add(Me.Cmd_Refresh)
        Me.Panel_Main.Controls.Add(Me.Cmb_Attrib2)
        Me.Panel_Main.Controls.Add(Me.Txt_Serial)
        Me.Panel_Main.Location = New System.Drawing.Point(5, 69)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1139, 477)
        Me.Panel_Main.TabIndex = 13068
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"In-Active", "Active", "Both Active/In-Active"})
        Me.Cmb_Active.Location = New System.Drawing.Point(7, 87)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(211, 21)
        Me.Cmb_Active.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(318, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 13075
        Me.Label3.Text = "Show Qty."
        '
        'Cmb_ShowQty
        '
        Me.Cmb_ShowQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShowQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ShowQty.FormattingEnabled = True
        Me.Cmb_ShowQty.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_ShowQty.Location = New System.Drawing.Point(405, 331)
        Me.Cmb_ShowQty.Name = "Cmb_ShowQty"
        Me.Cmb_ShowQty.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_ShowQty.TabIndex = 18
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.Tb_StatusTotalCount, Me.ToolStripLabel1, Me.Tb_StatusSelectedCount, Me.ToolStripLabel3})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 452)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1139, 25)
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
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level7Report6Col, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level6Report6Col, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level5Report6Col, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level0Report6Col, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level1Report6Col, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level2Report6Col, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level3Report6Col, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Cmd_Level4Report6Col, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(408, 420)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(404, 62)
        Me.TableLayoutPanel2.TabIndex = 20
        '
        'Cmd_Level7Report6Col
        '
        Me.Cmd_Level7Report6Col.AutoSize = True
        Me.Cmd_Level7Report6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level7Report6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level7Report6Col.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level7Report6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level7Report6Col.Location = New System.Drawing.Point(306, 34)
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
        Me.Cmd_Level6Report6Col.Location = New System.Drawing.Point(205, 34)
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
        Me.Cmd_Level5Report6Col.Location = New System.Drawing.Point(104, 34)
        Me.Cmd_Level5Report6Col.Name = "Cmd_Level5Report6Col"
        Me.Cmd_Level5Report6Col.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level5Report6Col.TabIndex = 217
        Me.Cmd_Level5Report6Col.Text = " Level-4 Report"
        Me.Cmd_Level5Report6Col.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level7Report, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level6Report, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level5Report, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level0Report, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level1Report, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level2Report, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level3Report, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Level4Report, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(405, 355)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(404, 62)
        Me.TableLayoutPanel1.TabIndex = 19
        '
        'Cmd_Level7Report
        '
        Me.Cmd_Level7Report.AutoSize = True
        Me.Cmd_Level7Report.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Level7Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Level7Report.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Level7Report.ForeColor = System.Drawing.Color.White
        Me.Cmd_Level7Report.Location = New System.Drawing.Point(306, 34)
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
        Me.Cmd_Level6Report.Location = New System.Drawing.Point(205, 34)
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
        Me.Cmd_Level5Report.Location = New System.Drawing.Point(104, 34)
        Me.Cmd_Level5Report.Name = "Cmd_Level5Report"
        Me.Cmd_Level5Report.Size = New System.Drawing.Size(95, 25)
        Me.Cmd_Level5Report.TabIndex = 5
        Me.Cmd_Level5Report.Text = " Level-&5 Report"
        Me.Cmd_Level5Report.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(318, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 13070
        Me.Label11.Text = "Location"
        '
        'Chk_Location
        '
        Me.Chk_Location.AutoSize = True
        Me.Chk_Location.Checked = True
        Me.Chk_Location.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Location.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Location.Location = New System.Drawing.Point(388, 38)
        Me.Chk_Location.Name = "Chk_Location"
        Me.Chk_Location.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Location.TabIndex = 5
        Me.Chk_Location.UseVisualStyleBackColor = True
        '
        'Cmb_Location
        '
        Me.Cmb_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Location.FormattingEnabled = True
        Me.Cmb_Location.Location = New System.Drawing.Point(405, 37)
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Location.TabIndex = 6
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Grd_Setup.TabIndex = 4
        '
        'rpt_TrialStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1144, 558)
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
        Me.Name = "rpt_TrialStock"
        Me.Text = "Stock Balance Report"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.Panel_Main.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
