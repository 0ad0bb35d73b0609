Partial Class Frm_SalePurchaseSinglePage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SalePurchaseSinglePage))
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_Party = New System.Windows.Forms.ComboBox()
        Me.Lbl_Folio = New System.Windows.Forms.Label()
        Me.Cmb_TransType = New System.Windows.Forms.ComboBox()
        Me.Lbl_ContactPerson = New System.Windows.Forms.Label()
        Me.Dt_Dated = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Party = New System.Windows.Forms.Label()
        Me.Lbl_Item = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_Qty = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.Label()
        Me.Lbl_AvgCost = New System.Windows.Forms.Label()
        Me.Txt_AvgCost = New System.Windows.Forms.Label()
        Me.Lbl_BalQty = New System.Windows.Forms.Label()
        Me.Txt_BalQty = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_GainLoss = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_TransTypeFind = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Grd_ResultsPurchase = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Tb_CmbFiscalYear = New System.Windows.Forms.ComboBox()
        Me.Tb_CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Lst_items = New System.Windows.Forms.ListBox()
        Me.Lst_Party = New System.Windows.Forms.ListBox()
        Me.Grd_Totals = New System.Windows.Forms.DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SplitContainer_Results = New System.Windows.Forms.SplitContainer()
        Me.Grd_ResultsSale = New System.Windows.Forms.DataGridView()
        Me.Tlp_1.SuspendLayout()
        CType(Me.Grd_ResultsPurchase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Grd_Totals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Results.Panel1.SuspendLayout()
        Me.SplitContainer_Results.Panel2.SuspendLayout()
        Me.SplitContainer_Results.SuspendLayout()
        CType(Me.Grd_ResultsSale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(3, 35)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(47, 27)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.White
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(17, 6)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(18, 20)
        Me.Lbl_DisplayId.TabIndex = 1001
        Me.Lbl_DisplayId.Text = "#"
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Id
        '
        Me.Txt_Id.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(893, 106)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(45, 13)
        Me.Txt_Id.TabIndex = 5000
        Me.Txt_Id.TabStop = False
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.SteelBlue
        Me.Tlp_1.ColumnCount = 11
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.Controls.Add(Me.Cmb_Party, 3, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_Folio, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Cmb_TransType, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_ContactPerson, 2, 0)
        Me.Tlp_1.Controls.Add(Me.Dt_Dated, 2, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Party, 3, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_Item, 4, 0)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Item, 4, 1)
        Me.Tlp_1.Controls.Add(Me.Label4, 5, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_Qty, 5, 1)
        Me.Tlp_1.Controls.Add(Me.Label5, 6, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_Rate, 6, 1)
        Me.Tlp_1.Controls.Add(Me.Label7, 7, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_Amount, 7, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_AvgCost, 8, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_AvgCost, 8, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_BalQty, 9, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_BalQty, 9, 1)
        Me.Tlp_1.Controls.Add(Me.Label10, 10, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_GainLoss, 10, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 0, 1)
        Me.Tlp_1.Location = New System.Drawing.Point(5, 86)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 2
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(1281, 64)
        Me.Tlp_1.TabIndex = 0
        '
        'Cmb_Party
        '
        Me.Cmb_Party.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Party.FormattingEnabled = True
        Me.Cmb_Party.Items.AddRange(New Object() {"Sale", "Purchase"})
        Me.Cmb_Party.Location = New System.Drawing.Point(326, 35)
        Me.Cmb_Party.Name = "Cmb_Party"
        Me.Cmb_Party.Size = New System.Drawing.Size(222, 28)
        Me.Cmb_Party.TabIndex = 2
        '
        'Lbl_Folio
        '
        Me.Lbl_Folio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Folio.AutoSize = True
        Me.Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Folio.ForeColor = System.Drawing.Color.White
        Me.Lbl_Folio.Location = New System.Drawing.Point(70, 6)
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Size = New System.Drawing.Size(101, 20)
        Me.Lbl_Folio.TabIndex = 13013
        Me.Lbl_Folio.Text = "Sale/Purchase"
        Me.Lbl_Folio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_TransType
        '
        Me.Cmb_TransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TransType.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TransType.FormattingEnabled = True
        Me.Cmb_TransType.Items.AddRange(New Object() {"Sale", "Purchase"})
        Me.Cmb_TransType.Location = New System.Drawing.Point(56, 35)
        Me.Cmb_TransType.Name = "Cmb_TransType"
        Me.Cmb_TransType.Size = New System.Drawing.Size(129, 28)
        Me.Cmb_TransType.TabIndex = 0
        '
        'Lbl_ContactPerson
        '
        Me.Lbl_ContactPerson.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_ContactPerson.AutoSize = True
        Me.Lbl_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ContactPerson.ForeColor = System.Drawing.Color.White
        Me.Lbl_ContactPerson.Location = New System.Drawing.Point(230, 6)
        Me.Lbl_ContactPerson.Name = "Lbl_ContactPerson"
        Me.Lbl_ContactPerson.Size = New System.Drawing.Size(50, 20)
        Me.Lbl_ContactPerson.TabIndex = 5001
        Me.Lbl_ContactPerson.Text = "Dated"
        Me.Lbl_ContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_Dated
        '
        Me.Dt_Dated.CustomFormat = "MMM dd, yyyy"
        Me.Dt_Dated.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Dated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Dated.Location = New System.Drawing.Point(191, 35)
        Me.Dt_Dated.Name = "Dt_Dated"
        Me.Dt_Dated.Size = New System.Drawing.Size(129, 25)
        Me.Dt_Dated.TabIndex = 1
        Me.Dt_Dated.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Lbl_Party
        '
        Me.Lbl_Party.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Party.AutoSize = True
        Me.Lbl_Party.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Party.ForeColor = System.Drawing.Color.White
        Me.Lbl_Party.Location = New System.Drawing.Point(416, 6)
        Me.Lbl_Party.Name = "Lbl_Party"
        Me.Lbl_Party.Size = New System.Drawing.Size(41, 20)
        Me.Lbl_Party.TabIndex = 5002
        Me.Lbl_Party.Text = "Party"
        Me.Lbl_Party.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Item
        '
        Me.Lbl_Item.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Item.AutoSize = True
        Me.Lbl_Item.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Underline)
        Me.Lbl_Item.ForeColor = System.Drawing.Color.White
        Me.Lbl_Item.Location = New System.Drawing.Point(581, 6)
        Me.Lbl_Item.Name = "Lbl_Item"
        Me.Lbl_Item.Size = New System.Drawing.Size(225, 20)
        Me.Lbl_Item.TabIndex = 5002
        Me.Lbl_Item.Text = "Item (DblClick here to Add New)"
        Me.Lbl_Item.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(554, 36)
        Me.SlcMultiCombo_Item.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Item.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(854, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 20)
        Me.Label4.TabIndex = 5002
        Me.Label4.Text = "Qty."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Qty
        '
        Me.Txt_Qty.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Qty.Location = New System.Drawing.Point(840, 35)
        Me.Txt_Qty.Name = "Txt_Qty"
        Me.Txt_Qty.Size = New System.Drawing.Size(64, 27)
        Me.Txt_Qty.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(924, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 20)
        Me.Label5.TabIndex = 5002
        Me.Label5.Text = "Rate"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Rate.Location = New System.Drawing.Point(910, 35)
        Me.Txt_Rate.MaxLength = 250
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.Size = New System.Drawing.Size(67, 27)
        Me.Txt_Rate.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(983, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 20)
        Me.Label7.TabIndex = 5002
        Me.Label7.Text = "Amount"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_Amount.AutoSize = True
        Me.Txt_Amount.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_Amount.ForeColor = System.Drawing.Color.White
        Me.Txt_Amount.Location = New System.Drawing.Point(996, 38)
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.Size = New System.Drawing.Size(36, 20)
        Me.Txt_Amount.TabIndex = 13014
        Me.Txt_Amount.Text = "0.00"
        Me.Txt_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_AvgCost
        '
        Me.Lbl_AvgCost.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_AvgCost.AutoSize = True
        Me.Lbl_AvgCost.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_AvgCost.ForeColor = System.Drawing.Color.White
        Me.Lbl_AvgCost.Location = New System.Drawing.Point(1051, 6)
        Me.Lbl_AvgCost.Name = "Lbl_AvgCost"
        Me.Lbl_AvgCost.Size = New System.Drawing.Size(71, 20)
        Me.Lbl_AvgCost.TabIndex = 5002
        Me.Lbl_AvgCost.Text = "Avg. Cost"
        Me.Lbl_AvgCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_AvgCost
        '
        Me.Txt_AvgCost.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_AvgCost.AutoSize = True
        Me.Txt_AvgCost.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_AvgCost.ForeColor = System.Drawing.Color.White
        Me.Txt_AvgCost.Location = New System.Drawing.Point(1068, 38)
        Me.Txt_AvgCost.Name = "Txt_AvgCost"
        Me.Txt_AvgCost.Size = New System.Drawing.Size(36, 20)
        Me.Txt_AvgCost.TabIndex = 13015
        Me.Txt_AvgCost.Text = "0.00"
        Me.Txt_AvgCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_BalQty
        '
        Me.Lbl_BalQty.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_BalQty.AutoSize = True
        Me.Lbl_BalQty.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_BalQty.ForeColor = System.Drawing.Color.White
        Me.Lbl_BalQty.Location = New System.Drawing.Point(1128, 6)
        Me.Lbl_BalQty.Name = "Lbl_BalQty"
        Me.Lbl_BalQty.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_BalQty.TabIndex = 5002
        Me.Lbl_BalQty.Text = "Bal. Qty."
        Me.Lbl_BalQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_BalQty
        '
        Me.Txt_BalQty.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_BalQty.AutoSize = True
        Me.Txt_BalQty.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_BalQty.ForeColor = System.Drawing.Color.White
        Me.Txt_BalQty.Location = New System.Drawing.Point(1141, 38)
        Me.Txt_BalQty.Name = "Txt_BalQty"
        Me.Txt_BalQty.Size = New System.Drawing.Size(36, 20)
        Me.Txt_BalQty.TabIndex = 13016
        Me.Txt_BalQty.Text = "0.00"
        Me.Txt_BalQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(1197, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 20)
        Me.Label10.TabIndex = 5002
        Me.Label10.Text = "Gain / Loss"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_GainLoss
        '
        Me.Txt_GainLoss.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_GainLoss.AutoSize = True
        Me.Txt_GainLoss.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_GainLoss.ForeColor = System.Drawing.Color.White
        Me.Txt_GainLoss.Location = New System.Drawing.Point(1219, 38)
        Me.Txt_GainLoss.Name = "Txt_GainLoss"
        Me.Txt_GainLoss.Size = New System.Drawing.Size(36, 20)
        Me.Txt_GainLoss.TabIndex = 13017
        Me.Txt_GainLoss.Text = "0.00"
        Me.Txt_GainLoss.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(6, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 20)
        Me.Label15.TabIndex = 239
        Me.Label15.Text = "From Date"
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(110, 68)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(127, 25)
        Me.Dt_To.TabIndex = 4
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(110, 32)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(127, 25)
        Me.Dt_From.TabIndex = 3
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Cmb_TransTypeFind
        '
        Me.Cmb_TransTypeFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TransTypeFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TransTypeFind.FormattingEnabled = True
        Me.Cmb_TransTypeFind.Items.AddRange(New Object() {"Sale", "Purchase", "-ALL-"})
        Me.Cmb_TransTypeFind.Location = New System.Drawing.Point(110, 99)
        Me.Cmb_TransTypeFind.Name = "Cmb_TransTypeFind"
        Me.Cmb_TransTypeFind.Size = New System.Drawing.Size(127, 28)
        Me.Cmb_TransTypeFind.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(6, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 20)
        Me.Label12.TabIndex = 235
        Me.Label12.Text = "Sale/Purchase"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Underline)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(4, 248)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 60)
        Me.Label11.TabIndex = 234
        Me.Label11.Text = "Item Name (DblClick to Refresh list)"
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(139, 353)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(96, 30)
        Me.Cmd_ShowResults.TabIndex = 8
        Me.Cmd_ShowResults.Text = "Sho&w Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Underline)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(6, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 73)
        Me.Label6.TabIndex = 228
        Me.Label6.Text = "Party Name (DblClick to Refresh)"
        '
        'Grd_ResultsPurchase
        '
        Me.Grd_ResultsPurchase.AllowUserToAddRows = False
        Me.Grd_ResultsPurchase.AllowUserToDeleteRows = False
        Me.Grd_ResultsPurchase.AllowUserToResizeRows = False
        Me.Grd_ResultsPurchase.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ResultsPurchase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ResultsPurchase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ResultsPurchase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_ResultsPurchase.GridColor = System.Drawing.Color.White
        Me.Grd_ResultsPurchase.Location = New System.Drawing.Point(0, 0)
        Me.Grd_ResultsPurchase.MultiSelect = False
        Me.Grd_ResultsPurchase.Name = "Grd_ResultsPurchase"
        Me.Grd_ResultsPurchase.ReadOnly = True
        Me.Grd_ResultsPurchase.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_ResultsPurchase.Size = New System.Drawing.Size(523, 525)
        Me.Grd_ResultsPurchase.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Lbl_FormCaption)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Txt_Id)
        Me.Panel1.Controls.Add(Me.Tb_CmbFiscalYear)
        Me.Panel1.Controls.Add(Me.Tb_CmbCompany)
        Me.Panel1.Controls.Add(Me.Tb_Main)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1416, 84)
        Me.Panel1.TabIndex = 5007
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1416, 34)
        Me.Lbl_FormCaption.TabIndex = 0
        Me.Lbl_FormCaption.Text = "Sale Purchase (Single Pager App)"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(362, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.TabIndex = 5003
        Me.Label2.Text = "Fiscal Year"
        Me.Label2.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label18.Location = New System.Drawing.Point(639, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 20)
        Me.Label18.TabIndex = 5004
        Me.Label18.Text = "Company"
        Me.Label18.Visible = False
        '
        'Tb_CmbFiscalYear
        '
        Me.Tb_CmbFiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbFiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbFiscalYear.FormattingEnabled = True
        Me.Tb_CmbFiscalYear.Location = New System.Drawing.Point(447, 47)
        Me.Tb_CmbFiscalYear.Name = "Tb_CmbFiscalYear"
        Me.Tb_CmbFiscalYear.Size = New System.Drawing.Size(168, 28)
        Me.Tb_CmbFiscalYear.TabIndex = 0
        Me.Tb_CmbFiscalYear.Visible = False
        '
        'Tb_CmbCompany
        '
        Me.Tb_CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbCompany.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbCompany.FormattingEnabled = True
        Me.Tb_CmbCompany.Location = New System.Drawing.Point(718, 47)
        Me.Tb_CmbCompany.Name = "Tb_CmbCompany"
        Me.Tb_CmbCompany.Size = New System.Drawing.Size(239, 28)
        Me.Tb_CmbCompany.TabIndex = 1
        Me.Tb_CmbCompany.Visible = False
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(9, 36)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(286, 39)
        Me.Tb_Main.TabIndex = 1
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
        'Tb_Print
        '
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "&Print"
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
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 721)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1416, 37)
        Me.Tb_Navigation.TabIndex = 5008
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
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
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Me.Tb_Refresh.Text = "Refresh"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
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
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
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
        Me.Cmd_ShowMenu.TabIndex = 13062
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Lst_items)
        Me.Panel2.Controls.Add(Me.Lst_Party)
        Me.Panel2.Controls.Add(Me.Grd_Totals)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Dt_To)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Dt_From)
        Me.Panel2.Controls.Add(Me.Cmb_TransTypeFind)
        Me.Panel2.Controls.Add(Me.Cmd_ShowResults)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(1169, 156)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(247, 562)
        Me.Panel2.TabIndex = 241
        '
        'Lst_items
        '
        Me.Lst_items.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lst_items.FormattingEnabled = True
        Me.Lst_items.ItemHeight = 20
        Me.Lst_items.Location = New System.Drawing.Point(110, 248)
        Me.Lst_items.Name = "Lst_items"
        Me.Lst_items.Size = New System.Drawing.Size(127, 104)
        Me.Lst_items.Sorted = True
        Me.Lst_items.TabIndex = 246
        '
        'Lst_Party
        '
        Me.Lst_Party.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lst_Party.FormattingEnabled = True
        Me.Lst_Party.ItemHeight = 20
        Me.Lst_Party.Location = New System.Drawing.Point(110, 138)
        Me.Lst_Party.Name = "Lst_Party"
        Me.Lst_Party.Size = New System.Drawing.Size(127, 104)
        Me.Lst_Party.Sorted = True
        Me.Lst_Party.TabIndex = 245
        '
        'Grd_Totals
        '
        Me.Grd_Totals.AllowUserToAddRows = False
        Me.Grd_Totals.AllowUserToDeleteRows = False
        Me.Grd_Totals.AllowUserToResizeRows = False
        Me.Grd_Totals.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Totals.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Totals.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Totals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Totals.GridColor = System.Drawing.Color.White
        Me.Grd_Totals.Location = New System.Drawing.Point(3, 387)
        Me.Grd_Totals.MultiSelect = False
        Me.Grd_Totals.Name = "Grd_Totals"
        Me.Grd_Totals.ReadOnly = True
        Me.Grd_Totals.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Totals.Size = New System.Drawing.Size(237, 172)
        Me.Grd_Totals.TabIndex = 243
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(6, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 20)
        Me.Label8.TabIndex = 244
        Me.Label8.Text = "To Date"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(6, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(232, 20)
        Me.Label13.TabIndex = 241
        Me.Label13.Text = "SEARCH RECORDS"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(5, 165)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(1158, 20)
        Me.Label17.TabIndex = 13063
        Me.Label17.Text = "SEARCH RESULTS"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitContainer_Results
        '
        Me.SplitContainer_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_Results.Location = New System.Drawing.Point(5, 190)
        Me.SplitContainer_Results.Name = "SplitContainer_Results"
        '
        'SplitContainer_Results.Panel1
        '
        Me.SplitContainer_Results.Panel1.Controls.Add(Me.Grd_ResultsPurchase)
        '
        'SplitContainer_Results.Panel2
        '
        Me.SplitContainer_Results.Panel2.Controls.Add(Me.Grd_ResultsSale)
        Me.SplitContainer_Results.Size = New System.Drawing.Size(1158, 525)
        Me.SplitContainer_Results.SplitterDistance = 523
        Me.SplitContainer_Results.TabIndex = 13064
        '
        'Grd_ResultsSale
        '
        Me.Grd_ResultsSale.AllowUserToAddRows = False
        Me.Grd_ResultsSale.AllowUserToDeleteRows = False
        Me.Grd_ResultsSale.AllowUserToResizeRows = False
        Me.Grd_ResultsSale.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ResultsSale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ResultsSale.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ResultsSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_ResultsSale.GridColor = System.Drawing.Color.White
        Me.Grd_ResultsSale.Location = New System.Drawing.Point(0, 0)
        Me.Grd_ResultsSale.MultiSelect = False
        Me.Grd_ResultsSale.Name = "Grd_ResultsSale"
        Me.Grd_ResultsSale.ReadOnly = True
        Me.Grd_ResultsSale.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_ResultsSale.Size = New System.Drawing.Size(631, 525)
        Me.Grd_ResultsSale.TabIndex = 10
        '
        'Frm_SalePurchaseSinglePage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1416, 758)
        Me.Controls.Add(Me.SplitContainer_Results)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Tlp_1)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SalePurchaseSinglePage"
        Me.Text = "Customers"
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        CType(Me.Grd_ResultsPurchase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Grd_Totals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Results.Panel1.ResumeLayout(False)
        Me.SplitContainer_Results.Panel2.ResumeLayout(False)
        Me.SplitContainer_Results.ResumeLayout(False)
        CType(Me.Grd_ResultsSale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
