Partial Class Frm_SaleTaxInvoice_Printing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice_Printing))
        Me.Txt_Id = New System.Windows.Forms.TextBox()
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
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Flp_List = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_LetterHeadFind = New System.Windows.Forms.TableLayoutPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.Tlp_DateFindFromTo = New System.Windows.Forms.TableLayoutPanel()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_VoucherIdFromTo = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Tlp_RefFind = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_RefFind = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Tlp_CustomerFind = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PartyNameFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_CustomerFind = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_FindCustCellNumber = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_FindCustCellNumber = New System.Windows.Forms.TextBox()
        Me.Lbl_FindCustCellNumber = New System.Windows.Forms.Label()
        Me.Tlp_LocationFindFrom = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_LocationFindFrom = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LocationFindFrom = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_LocationFindTo = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_LocationFindTo = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LocationFindTo = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_Barcode = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Barcode = New System.Windows.Forms.TextBox()
        Me.Lbl_ItemBarcode = New System.Windows.Forms.Label()
        Me.Tlp_ItemFind = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_ItemFind = New slcMultiCombo.slcMultiCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Tlp_RemarksFind = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_RemarksFind = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Tlp_SerializedInventory = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Txt_Serial = New System.Windows.Forms.TextBox()
        Me.Dt_ExpiryFrom = New System.Windows.Forms.DateTimePicker()
        Me.Dt_ExpiryTo = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox()
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label()
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Chk_CompactSearch = New System.Windows.Forms.CheckBox()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Tab_List.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Flp_List.SuspendLayout()
        Me.Tlp_LetterHeadFind.SuspendLayout()
        Me.Tlp_DateFindFromTo.SuspendLayout()
        Me.Tlp_VoucherIdFromTo.SuspendLayout()
        Me.Tlp_RefFind.SuspendLayout()
        Me.Tlp_CustomerFind.SuspendLayout()
        Me.Tlp_FindCustCellNumber.SuspendLayout()
        Me.Tlp_LocationFindFrom.SuspendLayout()
        Me.Tlp_LocationFindTo.SuspendLayout()
        Me.Tlp_Barcode.SuspendLayout()
        Me.Tlp_ItemFind.SuspendLayout()
        Me.Tlp_RemarksFind.SuspendLayout()
        Me.Tlp_SerializedInventory.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(1187, 40)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(100, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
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
        Me.Label6.Location = New System.Drawing.Point(480, 41)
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
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_FiscalYear.TabIndex = 0
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(565, 38)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1292, 34)
        Me.Lbl_FormCaption.TabIndex = 13060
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
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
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
        'Tab_List
        '
        Me.Tab_List.BackColor = System.Drawing.Color.White
        Me.Tab_List.Controls.Add(Me.PBar)
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Controls.Add(Me.Flp_List)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1273, 668)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
        Me.Tab_List.UseVisualStyleBackColor = True
        '
        'PBar
        '
        Me.PBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar.Location = New System.Drawing.Point(8, 199)
        Me.PBar.Name = "PBar"
        Me.PBar.Size = New System.Drawing.Size(1260, 22)
        Me.PBar.TabIndex = 234
        Me.PBar.Visible = False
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
        Me.Grd_Results.Location = New System.Drawing.Point(8, 199)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1260, 466)
        Me.Grd_Results.TabIndex = 1
        '
        'Flp_List
        '
        Me.Flp_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_List.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_List.Controls.Add(Me.Tlp_LetterHeadFind)
        Me.Flp_List.Controls.Add(Me.Tlp_DateFindFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_VoucherIdFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_RefFind)
        Me.Flp_List.Controls.Add(Me.Tlp_CustomerFind)
        Me.Flp_List.Controls.Add(Me.Tlp_FindCustCellNumber)
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindFrom)
        Me.Flp_List.Controls.Add(Me.Tlp_LocationFindTo)
        Me.Flp_List.Controls.Add(Me.Tlp_Barcode)
        Me.Flp_List.Controls.Add(Me.Tlp_ItemFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RemarksFind)
        Me.Flp_List.Controls.Add(Me.Tlp_SerializedInventory)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel10)
        Me.Flp_List.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_List.Location = New System.Drawing.Point(8, 6)
        Me.Flp_List.Name = "Flp_List"
        Me.Flp_List.Size = New System.Drawing.Size(1801, 187)
        Me.Flp_List.TabIndex = 0
        '
        'Tlp_LetterHeadFind
        '
        Me.Tlp_LetterHeadFind.AutoSize = True
        Me.Tlp_LetterHeadFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LetterHeadFind.ColumnCount = 2
        Me.Tlp_LetterHeadFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LetterHeadFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LetterHeadFind.Controls.Add(Me.Label13, 0, 0)
        Me.Tlp_LetterHeadFind.Controls.Add(Me.Cmb_LetterHeadFind, 1, 0)
        Me.Tlp_LetterHeadFind.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_LetterHeadFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LetterHeadFind.Name = "Tlp_LetterHeadFind"
        Me.Tlp_LetterHeadFind.RowCount = 1
        Me.Tlp_LetterHeadFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LetterHeadFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LetterHeadFind.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 17)
        Me.Label13.TabIndex = 189
        Me.Label13.Text = "Head"
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(138, 25)
        Me.Cmb_LetterHeadFind.TabIndex = 0
        '
        'Tlp_DateFindFromTo
        '
        Me.Tlp_DateFindFromTo.AutoSize = True
        Me.Tlp_DateFindFromTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DateFindFromTo.ColumnCount = 4
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Dt_From, 1, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Label20, 0, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Label19, 2, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Dt_To, 3, 0)
        Me.Tlp_DateFindFromTo.Location = New System.Drawing.Point(0, 30)
        Me.Tlp_DateFindFromTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DateFindFromTo.Name = "Tlp_DateFindFromTo"
        Me.Tlp_DateFindFromTo.RowCount = 1
        Me.Tlp_DateFindFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_DateFindFromTo.Size = New System.Drawing.Size(380, 30)
        Me.Tlp_DateFindFromTo.TabIndex = 1
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(53, 3)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(121, 25)
        Me.Dt_From.TabIndex = 5
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 30)
        Me.Label20.TabIndex = 185
        Me.Label20.Text = "From Date"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(193, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 17)
        Me.Label19.TabIndex = 186
        Me.Label19.Text = "To"
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(243, 3)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 25)
        Me.Dt_To.TabIndex = 6
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Tlp_VoucherIdFromTo
        '
        Me.Tlp_VoucherIdFromTo.AutoSize = True
        Me.Tlp_VoucherIdFromTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_VoucherIdFromTo.ColumnCount = 4
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Txt_VoucherIdFrom, 1, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Txt_VoucherIdTo, 3, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Label21, 2, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Label22, 0, 0)
        Me.Tlp_VoucherIdFromTo.Location = New System.Drawing.Point(0, 60)
        Me.Tlp_VoucherIdFromTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_VoucherIdFromTo.Name = "Tlp_VoucherIdFromTo"
        Me.Tlp_VoucherIdFromTo.RowCount = 1
        Me.Tlp_VoucherIdFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_VoucherIdFromTo.Size = New System.Drawing.Size(380, 30)
        Me.Tlp_VoucherIdFromTo.TabIndex = 2
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(53, 3)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(58, 25)
        Me.Txt_VoucherIdFrom.TabIndex = 2
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(243, 3)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(58, 25)
        Me.Txt_VoucherIdTo.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(193, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 17)
        Me.Label21.TabIndex = 184
        Me.Label21.Text = "To #"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 30)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "From #"
        '
        'Tlp_RefFind
        '
        Me.Tlp_RefFind.AutoSize = True
        Me.Tlp_RefFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RefFind.ColumnCount = 2
        Me.Tlp_RefFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_RefFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 336.0!))
        Me.Tlp_RefFind.Controls.Add(Me.Txt_RefFind, 1, 0)
        Me.Tlp_RefFind.Controls.Add(Me.Label28, 0, 0)
        Me.Tlp_RefFind.Location = New System.Drawing.Point(0, 90)
        Me.Tlp_RefFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RefFind.Name = "Tlp_RefFind"
        Me.Tlp_RefFind.RowCount = 1
        Me.Tlp_RefFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RefFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RefFind.TabIndex = 3
        '
        'Txt_RefFind
        '
        Me.Txt_RefFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RefFind.Location = New System.Drawing.Point(53, 3)
        Me.Txt_RefFind.Name = "Txt_RefFind"
        Me.Txt_RefFind.Size = New System.Drawing.Size(327, 25)
        Me.Txt_RefFind.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(3, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(30, 17)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "Ref."
        '
        'Tlp_CustomerFind
        '
        Me.Tlp_CustomerFind.AutoSize = True
        Me.Tlp_CustomerFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustomerFind.ColumnCount = 2
        Me.Tlp_CustomerFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CustomerFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CustomerFind.Controls.Add(Me.Lbl_PartyNameFind, 0, 0)
        Me.Tlp_CustomerFind.Controls.Add(Me.SlcMultiCombo_CustomerFind, 1, 0)
        Me.Tlp_CustomerFind.Location = New System.Drawing.Point(0, 120)
        Me.Tlp_CustomerFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustomerFind.Name = "Tlp_CustomerFind"
        Me.Tlp_CustomerFind.RowCount = 1
        Me.Tlp_CustomerFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_CustomerFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_CustomerFind.TabIndex = 4
        '
        'Lbl_PartyNameFind
        '
        Me.Lbl_PartyNameFind.AutoSize = True
        Me.Lbl_PartyNameFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PartyNameFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyNameFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_PartyNameFind.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyNameFind.Name = "Lbl_PartyNameFind"
        Me.Lbl_PartyNameFind.Size = New System.Drawing.Size(37, 17)
        Me.Lbl_PartyNameFind.TabIndex = 187
        Me.Lbl_PartyNameFind.Text = "Party"
        '
        'SlcMultiCombo_CustomerFind
        '
        Me.SlcMultiCombo_CustomerFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_CustomerFind.MyId = ""
        Me.SlcMultiCombo_CustomerFind.MyText = ""
        Me.SlcMultiCombo_CustomerFind.Name = "SlcMultiCombo_CustomerFind"
        Me.SlcMultiCombo_CustomerFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustomerFind.TabIndex = 4
        '
        'Tlp_FindCustCellNumber
        '
        Me.Tlp_FindCustCellNumber.AutoSize = True
        Me.Tlp_FindCustCellNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FindCustCellNumber.ColumnCount = 2
        Me.Tlp_FindCustCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FindCustCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FindCustCellNumber.Controls.Add(Me.Txt_FindCustCellNumber, 1, 0)
        Me.Tlp_FindCustCellNumber.Controls.Add(Me.Lbl_FindCustCellNumber, 0, 0)
        Me.Tlp_FindCustCellNumber.Location = New System.Drawing.Point(0, 150)
        Me.Tlp_FindCustCellNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FindCustCellNumber.Name = "Tlp_FindCustCellNumber"
        Me.Tlp_FindCustCellNumber.RowCount = 1
        Me.Tlp_FindCustCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FindCustCellNumber.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_FindCustCellNumber.TabIndex = 5
        '
        'Txt_FindCustCellNumber
        '
        Me.Txt_FindCustCellNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindCustCellNumber.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindCustCellNumber.Name = "Txt_FindCustCellNumber"
        Me.Txt_FindCustCellNumber.Size = New System.Drawing.Size(277, 25)
        Me.Txt_FindCustCellNumber.TabIndex = 9
        '
        'Lbl_FindCustCellNumber
        '
        Me.Lbl_FindCustCellNumber.AutoSize = True
        Me.Lbl_FindCustCellNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FindCustCellNumber.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_FindCustCellNumber.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_FindCustCellNumber.Name = "Lbl_FindCustCellNumber"
        Me.Lbl_FindCustCellNumber.Size = New System.Drawing.Size(44, 17)
        Me.Lbl_FindCustCellNumber.TabIndex = 192
        Me.Lbl_FindCustCellNumber.Text = "Cell. #"
        '
        'Tlp_LocationFindFrom
        '
        Me.Tlp_LocationFindFrom.AutoSize = True
        Me.Tlp_LocationFindFrom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationFindFrom.ColumnCount = 2
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LocationFindFrom.Controls.Add(Me.Lbl_LocationFindFrom, 0, 0)
        Me.Tlp_LocationFindFrom.Controls.Add(Me.SlcMultiCombo_LocationFindFrom, 1, 0)
        Me.Tlp_LocationFindFrom.Location = New System.Drawing.Point(386, 0)
        Me.Tlp_LocationFindFrom.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationFindFrom.Name = "Tlp_LocationFindFrom"
        Me.Tlp_LocationFindFrom.RowCount = 1
        Me.Tlp_LocationFindFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LocationFindFrom.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LocationFindFrom.TabIndex = 6
        '
        'Lbl_LocationFindFrom
        '
        Me.Lbl_LocationFindFrom.AutoSize = True
        Me.Lbl_LocationFindFrom.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LocationFindFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LocationFindFrom.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_LocationFindFrom.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LocationFindFrom.Name = "Lbl_LocationFindFrom"
        Me.Lbl_LocationFindFrom.Size = New System.Drawing.Size(38, 17)
        Me.Lbl_LocationFindFrom.TabIndex = 187
        Me.Lbl_LocationFindFrom.Text = "From"
        '
        'SlcMultiCombo_LocationFindFrom
        '
        Me.SlcMultiCombo_LocationFindFrom.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LocationFindFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LocationFindFrom.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_LocationFindFrom.MyId = ""
        Me.SlcMultiCombo_LocationFindFrom.MyText = ""
        Me.SlcMultiCombo_LocationFindFrom.Name = "SlcMultiCombo_LocationFindFrom"
        Me.SlcMultiCombo_LocationFindFrom.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LocationFindFrom.TabIndex = 4
        '
        'Tlp_LocationFindTo
        '
        Me.Tlp_LocationFindTo.AutoSize = True
        Me.Tlp_LocationFindTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationFindTo.ColumnCount = 2
        Me.Tlp_LocationFindTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LocationFindTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LocationFindTo.Controls.Add(Me.Lbl_LocationFindTo, 0, 0)
        Me.Tlp_LocationFindTo.Controls.Add(Me.SlcMultiCombo_LocationFindTo, 1, 0)
        Me.Tlp_LocationFindTo.Location = New System.Drawing.Point(386, 30)
        Me.Tlp_LocationFindTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationFindTo.Name = "Tlp_LocationFindTo"
        Me.Tlp_LocationFindTo.RowCount = 1
        Me.Tlp_LocationFindTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LocationFindTo.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LocationFindTo.TabIndex = 7
        '
        'Lbl_LocationFindTo
        '
        Me.Lbl_LocationFindTo.AutoSize = True
        Me.Lbl_LocationFindTo.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LocationFindTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LocationFindTo.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_LocationFindTo.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LocationFindTo.Name = "Lbl_LocationFindTo"
        Me.Lbl_LocationFindTo.Size = New System.Drawing.Size(22, 17)
        Me.Lbl_LocationFindTo.TabIndex = 187
        Me.Lbl_LocationFindTo.Text = "To"
        '
        'SlcMultiCombo_LocationFindTo
        '
        Me.SlcMultiCombo_LocationFindTo.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LocationFindTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LocationFindTo.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_LocationFindTo.MyId = ""
        Me.SlcMultiCombo_LocationFindTo.MyText = ""
        Me.SlcMultiCombo_LocationFindTo.Name = "SlcMultiCombo_LocationFindTo"
        Me.SlcMultiCombo_LocationFindTo.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LocationFindTo.TabIndex = 4
        '
        'Tlp_Barcode
        '
        Me.Tlp_Barcode.AutoSize = True
        Me.Tlp_Barcode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Barcode.ColumnCount = 2
        Me.Tlp_Barcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Barcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Barcode.Controls.Add(Me.Txt_Barcode, 1, 0)
        Me.Tlp_Barcode.Controls.Add(Me.Lbl_ItemBarcode, 0, 0)
        Me.Tlp_Barcode.Location = New System.Drawing.Point(386, 60)
        Me.Tlp_Barcode.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Barcode.Name = "Tlp_Barcode"
        Me.Tlp_Barcode.RowCount = 1
        Me.Tlp_Barcode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Barcode.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_Barcode.TabIndex = 8
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 7
        '
        'Lbl_ItemBarcode
        '
        Me.Lbl_ItemBarcode.AutoSize = True
        Me.Lbl_ItemBarcode.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemBarcode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemBarcode.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_ItemBarcode.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ItemBarcode.Name = "Lbl_ItemBarcode"
        Me.Lbl_ItemBarcode.Size = New System.Drawing.Size(56, 17)
        Me.Lbl_ItemBarcode.TabIndex = 235
        Me.Lbl_ItemBarcode.Text = "Barcode"
        '
        'Tlp_ItemFind
        '
        Me.Tlp_ItemFind.AutoSize = True
        Me.Tlp_ItemFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemFind.ColumnCount = 2
        Me.Tlp_ItemFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_ItemFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_ItemFind.Controls.Add(Me.SlcMultiCombo_ItemFind, 1, 0)
        Me.Tlp_ItemFind.Controls.Add(Me.Label16, 0, 0)
        Me.Tlp_ItemFind.Location = New System.Drawing.Point(386, 90)
        Me.Tlp_ItemFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ItemFind.Name = "Tlp_ItemFind"
        Me.Tlp_ItemFind.RowCount = 1
        Me.Tlp_ItemFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_ItemFind.TabIndex = 9
        '
        'SlcMultiCombo_ItemFind
        '
        Me.SlcMultiCombo_ItemFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_ItemFind.MyId = ""
        Me.SlcMultiCombo_ItemFind.MyText = ""
        Me.SlcMultiCombo_ItemFind.Name = "SlcMultiCombo_ItemFind"
        Me.SlcMultiCombo_ItemFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemFind.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 17)
        Me.Label16.TabIndex = 188
        Me.Label16.Text = "Item"
        '
        'Tlp_RemarksFind
        '
        Me.Tlp_RemarksFind.AutoSize = True
        Me.Tlp_RemarksFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RemarksFind.ColumnCount = 2
        Me.Tlp_RemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RemarksFind.Controls.Add(Me.Txt_RemarksFind, 1, 0)
        Me.Tlp_RemarksFind.Controls.Add(Me.Label26, 0, 0)
        Me.Tlp_RemarksFind.Location = New System.Drawing.Point(386, 120)
        Me.Tlp_RemarksFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RemarksFind.Name = "Tlp_RemarksFind"
        Me.Tlp_RemarksFind.RowCount = 1
        Me.Tlp_RemarksFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RemarksFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RemarksFind.TabIndex = 10
        '
        'Txt_RemarksFind
        '
        Me.Txt_RemarksFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RemarksFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_RemarksFind.Name = "Txt_RemarksFind"
        Me.Txt_RemarksFind.Size = New System.Drawing.Size(277, 25)
        Me.Txt_RemarksFind.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 17)
        Me.Label26.TabIndex = 192
        Me.Label26.Text = "Remarks"
        '
        'Tlp_SerializedInventory
        '
        Me.Tlp_SerializedInventory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tlp_SerializedInventory.AutoSize = True
        Me.Tlp_SerializedInventory.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SerializedInventory.ColumnCount = 6
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib1, 0, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Serial, 0, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Txt_Serial, 0, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Dt_ExpiryFrom, 1, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Dt_ExpiryTo, 1, 2)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib2, 2, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib2, 2, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib3, 3, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib3, 3, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib4, 4, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib5, 5, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib4, 4, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib5, 5, 1)
        Me.Tlp_SerializedInventory.Location = New System.Drawing.Point(775, 3)
        Me.Tlp_SerializedInventory.Name = "Tlp_SerializedInventory"
        Me.Tlp_SerializedInventory.RowCount = 3
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_SerializedInventory.Size = New System.Drawing.Size(627, 83)
        Me.Tlp_SerializedInventory.TabIndex = 11
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(123, 4)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(69, 17)
        Me.Lbl_Attrib1.TabIndex = 13020
        Me.Lbl_Attrib1.Text = "Expiry b/w"
        Me.Lbl_Attrib1.Visible = False
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(40, 17)
        Me.Lbl_Serial.TabIndex = 13018
        Me.Lbl_Serial.Text = "Serial"
        Me.Lbl_Serial.Visible = False
        '
        'Txt_Serial
        '
        Me.Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Serial.Location = New System.Drawing.Point(3, 28)
        Me.Txt_Serial.Name = "Txt_Serial"
        Me.Txt_Serial.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Serial.TabIndex = 0
        Me.Txt_Serial.Visible = False
        '
        'Dt_ExpiryFrom
        '
        Me.Dt_ExpiryFrom.Checked = False
        Me.Dt_ExpiryFrom.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ExpiryFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ExpiryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryFrom.Location = New System.Drawing.Point(123, 28)
        Me.Dt_ExpiryFrom.Name = "Dt_ExpiryFrom"
        Me.Dt_ExpiryFrom.ShowCheckBox = True
        Me.Dt_ExpiryFrom.Size = New System.Drawing.Size(109, 25)
        Me.Dt_ExpiryFrom.TabIndex = 1
        Me.Dt_ExpiryFrom.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        Me.Dt_ExpiryFrom.Visible = False
        '
        'Dt_ExpiryTo
        '
        Me.Dt_ExpiryTo.Checked = False
        Me.Dt_ExpiryTo.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ExpiryTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ExpiryTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryTo.Location = New System.Drawing.Point(123, 57)
        Me.Dt_ExpiryTo.Name = "Dt_ExpiryTo"
        Me.Dt_ExpiryTo.ShowCheckBox = True
        Me.Dt_ExpiryTo.Size = New System.Drawing.Size(109, 25)
        Me.Dt_ExpiryTo.TabIndex = 2
        Me.Dt_ExpiryTo.Value = New Date(2013, 2, 23, 23, 59, 0, 0)
        Me.Dt_ExpiryTo.Visible = False
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(238, 4)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib2.TabIndex = 13023
        Me.Lbl_Attrib2.Text = "Attribs"
        Me.Lbl_Attrib2.Visible = False
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(238, 28)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(84, 25)
        Me.Cmb_Attrib2.TabIndex = 3
        Me.Cmb_Attrib2.Visible = False
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(328, 4)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib3.TabIndex = 13028
        Me.Lbl_Attrib3.Text = "Attribs"
        Me.Lbl_Attrib3.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(328, 28)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(84, 25)
        Me.Cmb_Attrib3.TabIndex = 4
        Me.Cmb_Attrib3.Visible = False
        '
        'Lbl_Attrib4
        '
        Me.Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(418, 4)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib4.TabIndex = 13030
        Me.Lbl_Attrib4.Text = "Attribs"
        Me.Lbl_Attrib4.Visible = False
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(508, 4)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib5.TabIndex = 13031
        Me.Lbl_Attrib5.Text = "Attribs"
        Me.Lbl_Attrib5.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(418, 28)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(84, 25)
        Me.Cmb_Attrib4.TabIndex = 5
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(508, 28)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(116, 25)
        Me.Cmb_Attrib5.TabIndex = 6
        Me.Cmb_Attrib5.Visible = False
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Cmd_ShowResults, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Chk_CompactSearch, 0, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(1165, 89)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(240, 36)
        Me.TableLayoutPanel10.TabIndex = 12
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
        'Chk_CompactSearch
        '
        Me.Chk_CompactSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_CompactSearch.AutoSize = True
        Me.Chk_CompactSearch.Checked = True
        Me.Chk_CompactSearch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_CompactSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_CompactSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_CompactSearch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_CompactSearch.Location = New System.Drawing.Point(25, 3)
        Me.Chk_CompactSearch.Name = "Chk_CompactSearch"
        Me.Chk_CompactSearch.Size = New System.Drawing.Size(72, 19)
        Me.Chk_CompactSearch.TabIndex = 0
        Me.Chk_CompactSearch.Text = "Compact"
        Me.Chk_CompactSearch.UseVisualStyleBackColor = True
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1201, 0)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(110, 37)
        Me.Tb_Main.TabIndex = 0
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 33)
        '
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.AutoSize = False
        Me.tb_Close.AutoToolTip = False
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Size = New System.Drawing.Size(102, 30)
        Me.tb_Close.Text = "&Close"
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 70)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1281, 706)
        Me.Tab_Main.TabIndex = 201
        '
        'Frm_SaleTaxInvoice_Printing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1292, 780)
        Me.Controls.Add(Me.Tb_Main)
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
        Me.Name = "Frm_SaleTaxInvoice_Printing"
        Me.Text = "t"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Tab_List.ResumeLayout(False)
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Flp_List.ResumeLayout(False)
        Me.Flp_List.PerformLayout()
        Me.Tlp_LetterHeadFind.ResumeLayout(False)
        Me.Tlp_LetterHeadFind.PerformLayout()
        Me.Tlp_DateFindFromTo.ResumeLayout(False)
        Me.Tlp_DateFindFromTo.PerformLayout()
        Me.Tlp_VoucherIdFromTo.ResumeLayout(False)
        Me.Tlp_VoucherIdFromTo.PerformLayout()
        Me.Tlp_RefFind.ResumeLayout(False)
        Me.Tlp_RefFind.PerformLayout()
        Me.Tlp_CustomerFind.ResumeLayout(False)
        Me.Tlp_CustomerFind.PerformLayout()
        Me.Tlp_FindCustCellNumber.ResumeLayout(False)
        Me.Tlp_FindCustCellNumber.PerformLayout()
        Me.Tlp_LocationFindFrom.ResumeLayout(False)
        Me.Tlp_LocationFindFrom.PerformLayout()
        Me.Tlp_LocationFindTo.ResumeLayout(False)
        Me.Tlp_LocationFindTo.PerformLayout()
        Me.Tlp_Barcode.ResumeLayout(False)
        Me.Tlp_Barcode.PerformLayout()
        Me.Tlp_ItemFind.ResumeLayout(False)
        Me.Tlp_ItemFind.PerformLayout()
        Me.Tlp_RemarksFind.ResumeLayout(False)
        Me.Tlp_RemarksFind.PerformLayout()
        Me.Tlp_SerializedInventory.ResumeLayout(False)
        Me.Tlp_SerializedInventory.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
