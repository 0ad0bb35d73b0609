Partial Class rpt_LedgerStock3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_LedgerStock3))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Tvw_COA = New System.Windows.Forms.TreeView()
        Me.Txt_Barcode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Dt_ExpiryTo = New System.Windows.Forms.DateTimePicker()
        Me.Dt_ExpiryFrom = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Txt_Attrib5 = New System.Windows.Forms.TextBox()
        Me.Txt_Attrib4 = New System.Windows.Forms.TextBox()
        Me.Txt_Attrib3 = New System.Windows.Forms.TextBox()
        Me.Txt_Attrib2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cmd_Refresh = New System.Windows.Forms.Button()
        Me.Txt_Serial = New System.Windows.Forms.TextBox()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.Tab_Source = New System.Windows.Forms.TabControl()
        Me.Tab_SelectItem = New System.Windows.Forms.TabPage()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Tab_SelectParty = New System.Windows.Forms.TabPage()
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_WithValue = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_WithValue = New System.Windows.Forms.Label()
        Me.Cmb_WithValue = New System.Windows.Forms.ComboBox()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Cmd_WA = New System.Windows.Forms.Button()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.Tab_Source.SuspendLayout()
        Me.Tab_SelectItem.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_Location.SuspendLayout()
        CType(Me.Pic_Location, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Location_n.SuspendLayout()
        CType(Me.Pic_Location_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.Tlp_WithValue.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "&To Date"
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
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "&From Date"
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.AutoSize = True
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(412, 86)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(89, 29)
        Me.Cmd_ShowResults.TabIndex = 16
        Me.Cmd_ShowResults.Text = "&Show Ledger"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tvw_COA.CheckBoxes = True
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_COA.Location = New System.Drawing.Point(3, 115)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(277, 216)
        Me.Tvw_COA.TabIndex = 4
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Barcode.Location = New System.Drawing.Point(4, 19)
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
        Me.Label1.Location = New System.Drawing.Point(9, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select by Model No./&Barcode:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(9, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Select by &Name"
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(4, 61)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 1
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial.TabIndex = 183
        Me.Lbl_Serial.Text = "Serial"
        Me.Lbl_Serial.Visible = False
        '
        'Dt_ExpiryTo
        '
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
        'Dt_ExpiryFrom
        '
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
        Me.Lbl_Attrib5.TabIndex = 203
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
        Me.Lbl_Attrib4.TabIndex = 202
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
        Me.Lbl_Attrib3.TabIndex = 201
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
        Me.Lbl_Attrib2.TabIndex = 200
        Me.Lbl_Attrib2.Text = "Attribs"
        Me.Lbl_Attrib2.Visible = False
        '
        'Txt_Attrib5
        '
        Me.Txt_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Attrib5.Location = New System.Drawing.Point(124, 3)
        Me.Txt_Attrib5.Name = "Txt_Attrib5"
        Me.Txt_Attrib5.Size = New System.Drawing.Size(183, 22)
        Me.Txt_Attrib5.TabIndex = 15
        Me.Txt_Attrib5.Visible = False
        '
        'Txt_Attrib4
        '
        Me.Txt_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Attrib4.Location = New System.Drawing.Point(124, 3)
        Me.Txt_Attrib4.Name = "Txt_Attrib4"
        Me.Txt_Attrib4.Size = New System.Drawing.Size(183, 22)
        Me.Txt_Attrib4.TabIndex = 14
        Me.Txt_Attrib4.Visible = False
        '
        'Txt_Attrib3
        '
        Me.Txt_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Attrib3.Location = New System.Drawing.Point(124, 3)
        Me.Txt_Attrib3.Name = "Txt_Attrib3"
        Me.Txt_Attrib3.Size = New System.Drawing.Size(183, 22)
        Me.Txt_Attrib3.TabIndex = 13
        Me.Txt_Attrib3.Visible = False
        '
        'Txt_Attrib2
        '
        Me.Txt_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Attrib2.Location = New System.Drawing.Point(124, 3)
        Me.Txt_Attrib2.Name = "Txt_Attrib2"
        Me.Txt_Attrib2.Size = New System.Drawing.Size(183, 22)
        Me.Txt_Attrib2.TabIndex = 12
        Me.Txt_Attrib2.Visible = False
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_Attrib1.TabIndex = 199
        Me.Lbl_Attrib1.Text = "Expiry b/w"
        Me.Lbl_Attrib1.Visible = False
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(77, 51)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(184, 21)
        Me.Cmb_FiscalYear.TabIndex = 209
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(6, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(384, 52)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(184, 21)
        Me.Cmb_Companies.TabIndex = 207
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(313, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "Companies"
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(222, 87)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(59, 25)
        Me.Cmd_Refresh.TabIndex = 3
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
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
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1021, 34)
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
        Me.Cmd_ShowMenu.TabIndex = 13063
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
        Me.Tb_Main.Location = New System.Drawing.Point(899, -1)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(122, 39)
        Me.Tb_Main.TabIndex = 13064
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
        Me.Panel_Main.Controls.Add(Me.Tab_Source)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.tb_ResultActions)
        Me.Panel_Main.Location = New System.Drawing.Point(0, 85)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1021, 409)
        Me.Panel_Main.TabIndex = 13065
        '
        'Tab_Source
        '
        Me.Tab_Source.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tab_Source.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_Source.Controls.Add(Me.Tab_SelectItem)
        Me.Tab_Source.Controls.Add(Me.Tab_SelectParty)
        Me.Tab_Source.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Tab_Source.Location = New System.Drawing.Point(4, 3)
        Me.Tab_Source.Name = "Tab_Source"
        Me.Tab_Source.SelectedIndex = 0
        Me.Tab_Source.Size = New System.Drawing.Size(297, 373)
        Me.Tab_Source.TabIndex = 13085
        '
        'Tab_SelectItem
        '
        Me.Tab_SelectItem.Controls.Add(Me.Label1)
        Me.Tab_SelectItem.Controls.Add(Me.SlcMultiCombo_Item)
        Me.Tab_SelectItem.Controls.Add(Me.Cmb_Active)
        Me.Tab_SelectItem.Controls.Add(Me.Label2)
        Me.Tab_SelectItem.Controls.Add(Me.Txt_Barcode)
        Me.Tab_SelectItem.Controls.Add(Me.Tvw_COA)
        Me.Tab_SelectItem.Controls.Add(Me.Cmd_Refresh)
        Me.Tab_SelectItem.Location = New System.Drawing.Point(4, 32)
        Me.Tab_SelectItem.Name = "Tab_SelectItem"
        Me.Tab_SelectItem.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_SelectItem.Size = New System.Drawing.Size(289, 337)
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
        Me.Cmb_Active.Location = New System.Drawing.Point(6, 89)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(211, 21)
        Me.Cmb_Active.TabIndex = 2
        '
        'Tab_SelectParty
        '
        Me.Tab_SelectParty.Location = New System.Drawing.Point(4, 32)
        Me.Tab_SelectParty.Name = "Tab_SelectParty"
        Me.Tab_SelectParty.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_SelectParty.Size = New System.Drawing.Size(289, 337)
        Me.Tab_SelectParty.TabIndex = 1
        Me.Tab_SelectParty.Text = "Select Party"
        Me.Tab_SelectParty.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Location)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Location_n)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel6)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel7)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel8)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_WithValue)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ShowResults)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_WA)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(307, 6)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(711, 366)
        Me.FlowLayoutPanel1.TabIndex = 13084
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
        Me.Tlp_Location.TabIndex = 13085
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
        Me.Pic_Location.Image = Global.DORNEMEX.My.Resources.Resources.Select_Multiple_from_List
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
        Me.Tlp_Location_n.TabIndex = 13086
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
        Me.Pic_Location_n.Image = Global.DORNEMEX.My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Location_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Location_n.Name = "Pic_Location_n"
        Me.Pic_Location_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Location_n.TabIndex = 13022
        Me.Pic_Location_n.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_From, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 146)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(310, 28)
        Me.TableLayoutPanel1.TabIndex = 13076
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Dt_To, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 174)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(310, 28)
        Me.TableLayoutPanel2.TabIndex = 13077
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Serial, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Txt_Serial, 2, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 202)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(310, 28)
        Me.TableLayoutPanel3.TabIndex = 13078
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Lbl_Attrib1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Dt_ExpiryFrom, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Dt_ExpiryTo, 2, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 230)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(310, 56)
        Me.TableLayoutPanel4.TabIndex = 13079
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Txt_Attrib2, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Attrib2, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 286)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(310, 28)
        Me.TableLayoutPanel5.TabIndex = 13080
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Txt_Attrib3, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_Attrib3, 0, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 314)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(310, 28)
        Me.TableLayoutPanel6.TabIndex = 13081
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Txt_Attrib4, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Lbl_Attrib4, 0, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(409, 0)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(310, 28)
        Me.TableLayoutPanel7.TabIndex = 13082
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Txt_Attrib5, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_Attrib5, 0, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(409, 28)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(310, 28)
        Me.TableLayoutPanel8.TabIndex = 13083
        '
        'Tlp_WithValue
        '
        Me.Tlp_WithValue.AutoSize = True
        Me.Tlp_WithValue.ColumnCount = 3
        Me.Tlp_WithValue.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_WithValue.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.Tlp_WithValue.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_WithValue.Controls.Add(Me.Lbl_WithValue, 0, 0)
        Me.Tlp_WithValue.Controls.Add(Me.Cmb_WithValue, 2, 0)
        Me.Tlp_WithValue.Location = New System.Drawing.Point(409, 56)
        Me.Tlp_WithValue.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_WithValue.Name = "Tlp_WithValue"
        Me.Tlp_WithValue.RowCount = 1
        Me.Tlp_WithValue.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_WithValue.Size = New System.Drawing.Size(310, 27)
        Me.Tlp_WithValue.TabIndex = 13084
        '
        'Lbl_WithValue
        '
        Me.Lbl_WithValue.AutoSize = True
        Me.Lbl_WithValue.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_WithValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WithValue.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_WithValue.Name = "Lbl_WithValue"
        Me.Lbl_WithValue.Size = New System.Drawing.Size(63, 13)
        Me.Lbl_WithValue.TabIndex = 13073
        Me.Lbl_WithValue.Text = "With Value"
        '
        'Cmb_WithValue
        '
        Me.Cmb_WithValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_WithValue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_WithValue.FormattingEnabled = True
        Me.Cmb_WithValue.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_WithValue.Location = New System.Drawing.Point(124, 3)
        Me.Cmb_WithValue.Name = "Cmb_WithValue"
        Me.Cmb_WithValue.Size = New System.Drawing.Size(183, 21)
        Me.Cmb_WithValue.TabIndex = 6
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.Tb_StatusTotalCount, Me.ToolStripLabel1, Me.Tb_StatusSelectedCount, Me.ToolStripLabel3})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 384)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1021, 25)
        Me.tb_ResultActions.TabIndex = 13074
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
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(619, 47)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13068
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
        'Cmd_WA
        '
        Me.Cmd_WA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmd_WA.AutoSize = True
        Me.Cmd_WA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_WA.BackColor = System.Drawing.Color.Green
        Me.Cmd_WA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_WA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_WA.ForeColor = System.Drawing.Color.White
        Me.Cmd_WA.Image = Global.DORNEMEX.My.Resources.Resources.WA_36
        Me.Cmd_WA.Location = New System.Drawing.Point(412, 121)
        Me.Cmd_WA.Name = "Cmd_WA"
        Me.Cmd_WA.Size = New System.Drawing.Size(44, 44)
        Me.Cmd_WA.TabIndex = 13087
        Me.Cmd_WA.UseVisualStyleBackColor = False
        '
        'rpt_LedgerStock3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1021, 500)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_LedgerStock3"
        Me.Text = "Stock Ledger"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.Panel_Main.PerformLayout()
        Me.Tab_Source.ResumeLayout(False)
        Me.Tab_SelectItem.ResumeLayout(False)
        Me.Tab_SelectItem.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_Location.ResumeLayout(False)
        Me.Tlp_Location.PerformLayout()
        CType(Me.Pic_Location, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Location_n.ResumeLayout(False)
        Me.Tlp_Location_n.PerformLayout()
        CType(Me.Pic_Location_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.Tlp_WithValue.ResumeLayout(False)
        Me.Tlp_WithValue.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
