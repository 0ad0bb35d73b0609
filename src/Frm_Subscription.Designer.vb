Partial Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Subscription))
        Me.Dt_subscription = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Lbl_Currency = New System.Windows.Forms.Label()
        Me.Txt_CustId = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Cmb_Representative = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Cmb_Middleman = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Cmb_Location = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmb_LetterHead = New System.Windows.Forms.ComboBox()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_CustType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_CustomerCellNo = New System.Windows.Forms.Label()
        Me.lbl_CustomerDetail = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Grd_Subscription = New System.Windows.Forms.DataGridView()
        Me.Tb_AddDeleteEditD = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditD = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.Tab_Status = New System.Windows.Forms.TabPage()
        Me.Cmd_ShowPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Lbl_PartyLedger = New System.Windows.Forms.Label()
        Me.Grd_PartyLedger = New System.Windows.Forms.DataGridView()
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.Panel_UpdateRate = New System.Windows.Forms.Panel()
        Me.Txt_FixedRate_UpdateRate = New System.Windows.Forms.TextBox()
        Me.Txt_PreviousRatePlus_UpdateRate = New System.Windows.Forms.TextBox()
        Me.Rb_PreviousRatePlus_UpdateRate = New System.Windows.Forms.RadioButton()
        Me.Rb_FixedRate_UpdateRate = New System.Windows.Forms.RadioButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Cmd_UpdateRateCancel = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_UpdateRateOK = New System.Windows.Forms.ToolStripButton()
        Me.Panel_ExtendSubscription = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txt_EndingDatePlusYearExtendSubscription = New System.Windows.Forms.TextBox()
        Me.Rb_EndingDatePlusExtendSubscription = New System.Windows.Forms.RadioButton()
        Me.Dt_ExtendSubscriptionFixed = New System.Windows.Forms.DateTimePicker()
        Me.Rb_FixedDateExtendSubcription = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tb_ExtendSubscriptionCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ExtendSubscriptionOk = New System.Windows.Forms.ToolStripButton()
        Me.Panel_UpdateEndingDate = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_EndingDatePlusYear = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_StartingDatePlusYear = New System.Windows.Forms.TextBox()
        Me.Rb_EndingDatePlus = New System.Windows.Forms.RadioButton()
        Me.Rb_StartingDatePlus = New System.Windows.Forms.RadioButton()
        Me.Dt_UpdateEndingDateFixed = New System.Windows.Forms.DateTimePicker()
        Me.Rb_FixedDate = New System.Windows.Forms.RadioButton()
        Me.Lbl_UpdateEndingDate = New System.Windows.Forms.Label()
        Me.Tb_PanelUpdateEndingDate = New System.Windows.Forms.ToolStrip()
        Me.Tb_UpdateEndingDateCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_UpdateEndingDateOk = New System.Windows.Forms.ToolStripButton()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_TvwSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_TvwSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionUpdateEndingDateSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Txt_StandingCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_ActionExtendSubscriptionSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionUpdateRateSelected = New System.Windows.Forms.ToolStripButton()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_ValidOn = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_Active = New System.Windows.Forms.Label()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Txt_CustIdFind = New System.Windows.Forms.TextBox()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Dt_StartingFrom = New System.Windows.Forms.DateTimePicker()
        Me.Dt_StartingTo = New System.Windows.Forms.DateTimePicker()
        Me.Dt_EndingFrom = New System.Windows.Forms.DateTimePicker()
        Me.Dt_EndingTo = New System.Windows.Forms.DateTimePicker()
        Me.Txt_RefFind = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Txt_RemarksFind = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.SlcMultiCombo_CustomerFind = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Copy = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Paste = New System.Windows.Forms.ToolStripButton()
        Me.tb_close = New System.Windows.Forms.ToolStripButton()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_AddDeleteEditD.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.Tab_Status.SuspendLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_List.SuspendLayout()
        Me.Panel_UpdateRate.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel_ExtendSubscription.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel_UpdateEndingDate.SuspendLayout()
        Me.Tb_PanelUpdateEndingDate.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dt_subscription
        '
        Me.Dt_subscription.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_subscription.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_subscription.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Dt_subscription.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_subscription.Location = New System.Drawing.Point(574, 11)
        Me.Dt_subscription.Name = "Dt_subscription"
        Me.Dt_subscription.Size = New System.Drawing.Size(175, 23)
        Me.Dt_subscription.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(536, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 164
        Me.Label5.Text = "Date"
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(954, 6)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Remarks.Location = New System.Drawing.Point(90, 103)
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(394, 23)
        Me.Txt_Remarks.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(10, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 15)
        Me.Label4.TabIndex = 157
        Me.Label4.Text = "Remarks"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Ref.Location = New System.Drawing.Point(398, 11)
        Me.Txt_Ref.MaxLength = 249
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(132, 23)
        Me.Txt_Ref.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Cmb_Currency)
        Me.Panel2.Controls.Add(Me.Lbl_Currency)
        Me.Panel2.Controls.Add(Me.Txt_CustId)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Cmb_Representative)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Cmb_Middleman)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Cmb_Location)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Cmb_LetterHead)
        Me.Panel2.Controls.Add(Me.Txt_DisplayId)
        Me.Panel2.Controls.Add(Me.Lbl_CustType)
        Me.Panel2.Controls.Add(Me.SlcMultiCombo_Customer)
        Me.Panel2.Controls.Add(Me.Lbl_CustomerCellNo)
        Me.Panel2.Controls.Add(Me.lbl_CustomerDetail)
        Me.Panel2.Controls.Add(Me.Dt_subscription)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Txt_Ref)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Txt_Remarks)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(7, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(819, 181)
        Me.Panel2.TabIndex = 2
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Currency.FormattingEnabled = True
        Me.Cmb_Currency.Location = New System.Drawing.Point(574, 105)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Currency.TabIndex = 9
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Currency.Location = New System.Drawing.Point(515, 107)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_Currency.TabIndex = 186
        Me.Lbl_Currency.Text = "Currency"
        '
        'Txt_CustId
        '
        Me.Txt_CustId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CustId.Location = New System.Drawing.Point(90, 43)
        Me.Txt_CustId.MaxLength = 249
        Me.Txt_CustId.Name = "Txt_CustId"
        Me.Txt_CustId.Size = New System.Drawing.Size(38, 23)
        Me.Txt_CustId.TabIndex = 7
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(272, 151)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(107, 15)
        Me.Label25.TabIndex = 185
        Me.Label25.Text = "Our Representative"
        '
        'Cmb_Representative
        '
        Me.Cmb_Representative.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Representative.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Representative.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Representative.FormattingEnabled = True
        Me.Cmb_Representative.Location = New System.Drawing.Point(380, 147)
        Me.Cmb_Representative.Name = "Cmb_Representative"
        Me.Cmb_Representative.Size = New System.Drawing.Size(168, 23)
        Me.Cmb_Representative.TabIndex = 11
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(12, 151)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 15)
        Me.Label24.TabIndex = 183
        Me.Label24.Text = "Middleman"
        '
        'Cmb_Middleman
        '
        Me.Cmb_Middleman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Middleman.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Middleman.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Middleman.FormattingEnabled = True
        Me.Cmb_Middleman.Location = New System.Drawing.Point(93, 147)
        Me.Cmb_Middleman.Name = "Cmb_Middleman"
        Me.Cmb_Middleman.Size = New System.Drawing.Size(168, 23)
        Me.Cmb_Middleman.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(518, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 15)
        Me.Label23.TabIndex = 181
        Me.Label23.Text = "Location"
        '
        'Cmb_Location
        '
        Me.Cmb_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Location.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Location.FormattingEnabled = True
        Me.Cmb_Location.Location = New System.Drawing.Point(574, 73)
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.Size = New System.Drawing.Size(175, 23)
        Me.Cmb_Location.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(10, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 171
        Me.Label2.Text = "Head"
        '
        'Cmb_LetterHead
        '
        Me.Cmb_LetterHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHead.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_LetterHead.FormattingEnabled = True
        Me.Cmb_LetterHead.Location = New System.Drawing.Point(90, 10)
        Me.Cmb_LetterHead.Name = "Cmb_LetterHead"
        Me.Cmb_LetterHead.Size = New System.Drawing.Size(171, 23)
        Me.Cmb_LetterHead.TabIndex = 3
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DisplayId.Location = New System.Drawing.Point(316, 11)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(49, 23)
        Me.Txt_DisplayId.TabIndex = 4
        '
        'Lbl_CustType
        '
        Me.Lbl_CustType.BackColor = System.Drawing.Color.White
        Me.Lbl_CustType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_CustType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustType.Location = New System.Drawing.Point(574, 43)
        Me.Lbl_CustType.Name = "Lbl_CustType"
        Me.Lbl_CustType.Size = New System.Drawing.Size(175, 20)
        Me.Lbl_CustType.TabIndex = 167
        Me.Lbl_CustType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(134, 43)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 7
        '
        'Lbl_CustomerCellNo
        '
        Me.Lbl_CustomerCellNo.BackColor = System.Drawing.Color.White
        Me.Lbl_CustomerCellNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustomerCellNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustomerCellNo.Location = New System.Drawing.Point(416, 43)
        Me.Lbl_CustomerCellNo.Name = "Lbl_CustomerCellNo"
        Me.Lbl_CustomerCellNo.Size = New System.Drawing.Size(153, 20)
        Me.Lbl_CustomerCellNo.TabIndex = 166
        Me.Lbl_CustomerCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CustomerDetail
        '
        Me.lbl_CustomerDetail.BackColor = System.Drawing.Color.White
        Me.lbl_CustomerDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CustomerDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_CustomerDetail.Location = New System.Drawing.Point(90, 74)
        Me.lbl_CustomerDetail.Name = "lbl_CustomerDetail"
        Me.lbl_CustomerDetail.Size = New System.Drawing.Size(394, 20)
        Me.lbl_CustomerDetail.TabIndex = 165
        Me.lbl_CustomerDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(10, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 15)
        Me.Label7.TabIndex = 162
        Me.Label7.Text = "Party Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(365, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 15)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "Ref."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(267, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "Trans #"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Grd_Subscription)
        Me.Panel1.Controls.Add(Me.Tb_AddDeleteEditD)
        Me.Panel1.Location = New System.Drawing.Point(6, 200)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(993, 124)
        Me.Panel1.TabIndex = 36
        '
        'Grd_Subscription
        '
        Me.Grd_Subscription.AllowUserToAddRows = False
        Me.Grd_Subscription.AllowUserToDeleteRows = False
        Me.Grd_Subscription.AllowUserToResizeColumns = False
        Me.Grd_Subscription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Subscription.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Subscription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Subscription.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Subscription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Subscription.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Subscription.GridColor = System.Drawing.Color.White
        Me.Grd_Subscription.Location = New System.Drawing.Point(2, 34)
        Me.Grd_Subscription.MultiSelect = False
        Me.Grd_Subscription.Name = "Grd_Subscription"
        Me.Grd_Subscription.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Subscription.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Subscription.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Subscription.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Subscription.ShowCellErrors = False
        Me.Grd_Subscription.ShowEditingIcon = False
        Me.Grd_Subscription.ShowRowErrors = False
        Me.Grd_Subscription.Size = New System.Drawing.Size(987, 87)
        Me.Grd_Subscription.TabIndex = 26
        '
        'Tb_AddDeleteEditD
        '
        Me.Tb_AddDeleteEditD.BackColor = System.Drawing.Color.Gold
        Me.Tb_AddDeleteEditD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddD, Me.Tb_DeleteD, Me.Tb_EditD})
        Me.Tb_AddDeleteEditD.Location = New System.Drawing.Point(3, 0)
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
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_Status)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 93)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1015, 369)
        Me.Tab_Main.TabIndex = 201
        '
        'Tab_Entry
        '
        Me.Tab_Entry.Controls.Add(Me.Panel2)
        Me.Tab_Entry.Controls.Add(Me.Panel1)
        Me.Tab_Entry.Controls.Add(Me.Txt_Id)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(1007, 331)
        Me.Tab_Entry.TabIndex = 0
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'Tab_Status
        '
        Me.Tab_Status.Controls.Add(Me.Cmd_ShowPartyLedger)
        Me.Tab_Status.Controls.Add(Me.Lbl_PartyBalance)
        Me.Tab_Status.Controls.Add(Me.Lbl_PartyLedger)
        Me.Tab_Status.Controls.Add(Me.Grd_PartyLedger)
        Me.Tab_Status.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Status.Name = "Tab_Status"
        Me.Tab_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Status.Size = New System.Drawing.Size(1007, 331)
        Me.Tab_Status.TabIndex = 1
        Me.Tab_Status.Text = "Status"
        Me.Tab_Status.UseVisualStyleBackColor = True
        '
        'Cmd_ShowPartyLedger
        '
        Me.Cmd_ShowPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyLedger.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyLedger.Location = New System.Drawing.Point(525, 12)
        Me.Cmd_ShowPartyLedger.Name = "Cmd_ShowPartyLedger"
        Me.Cmd_ShowPartyLedger.Size = New System.Drawing.Size(29, 28)
        Me.Cmd_ShowPartyLedger.TabIndex = 204
        Me.Cmd_ShowPartyLedger.Text = "?"
        Me.Cmd_ShowPartyLedger.UseVisualStyleBackColor = False
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(386, 17)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(32, 17)
        Me.Lbl_PartyBalance.TabIndex = 203
        Me.Lbl_PartyBalance.Text = "0.00"
        '
        'Lbl_PartyLedger
        '
        Me.Lbl_PartyLedger.AutoSize = True
        Me.Lbl_PartyLedger.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyLedger.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PartyLedger.Location = New System.Drawing.Point(8, 17)
        Me.Lbl_PartyLedger.Name = "Lbl_PartyLedger"
        Me.Lbl_PartyLedger.Size = New System.Drawing.Size(102, 17)
        Me.Lbl_PartyLedger.TabIndex = 202
        Me.Lbl_PartyLedger.Text = "Ledger/ Balance"
        '
        'Grd_PartyLedger
        '
        Me.Grd_PartyLedger.AllowUserToAddRows = False
        Me.Grd_PartyLedger.AllowUserToDeleteRows = False
        Me.Grd_PartyLedger.AllowUserToResizeColumns = False
        Me.Grd_PartyLedger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyLedger.GridColor = System.Drawing.Color.White
        Me.Grd_PartyLedger.Location = New System.Drawing.Point(9, 49)
        Me.Grd_PartyLedger.MultiSelect = False
        Me.Grd_PartyLedger.Name = "Grd_PartyLedger"
        Me.Grd_PartyLedger.ReadOnly = True
        Me.Grd_PartyLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyLedger.Size = New System.Drawing.Size(545, 286)
        Me.Grd_PartyLedger.TabIndex = 201
        '
        'Tab_List
        '
        Me.Tab_List.Controls.Add(Me.Panel_UpdateRate)
        Me.Tab_List.Controls.Add(Me.Panel_ExtendSubscription)
        Me.Tab_List.Controls.Add(Me.Panel_UpdateEndingDate)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Controls.Add(Me.Txt_Rate)
        Me.Tab_List.Controls.Add(Me.Label10)
        Me.Tab_List.Controls.Add(Me.Dt_ValidOn)
        Me.Tab_List.Controls.Add(Me.Label3)
        Me.Tab_List.Controls.Add(Me.Lbl_Active)
        Me.Tab_List.Controls.Add(Me.Cmb_Active)
        Me.Tab_List.Controls.Add(Me.Txt_CustIdFind)
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Controls.Add(Me.Cmd_ShowResults)
        Me.Tab_List.Controls.Add(Me.TableLayoutPanel1)
        Me.Tab_List.Controls.Add(Me.Txt_RefFind)
        Me.Tab_List.Controls.Add(Me.Label28)
        Me.Tab_List.Controls.Add(Me.Txt_RemarksFind)
        Me.Tab_List.Controls.Add(Me.Label26)
        Me.Tab_List.Controls.Add(Me.Label13)
        Me.Tab_List.Controls.Add(Me.Cmb_LetterHeadFind)
        Me.Tab_List.Controls.Add(Me.SlcMultiCombo_CustomerFind)
        Me.Tab_List.Controls.Add(Me.SlcMultiCombo_Item)
        Me.Tab_List.Controls.Add(Me.Label16)
        Me.Tab_List.Controls.Add(Me.Label17)
        Me.Tab_List.Controls.Add(Me.Dt_To)
        Me.Tab_List.Controls.Add(Me.Label19)
        Me.Tab_List.Controls.Add(Me.Dt_From)
        Me.Tab_List.Controls.Add(Me.Label20)
        Me.Tab_List.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Tab_List.Controls.Add(Me.Label21)
        Me.Tab_List.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Tab_List.Controls.Add(Me.Label22)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1007, 331)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
        Me.Tab_List.UseVisualStyleBackColor = True
        '
        'Panel_UpdateRate
        '
        Me.Panel_UpdateRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_UpdateRate.Controls.Add(Me.Txt_FixedRate_UpdateRate)
        Me.Panel_UpdateRate.Controls.Add(Me.Txt_PreviousRatePlus_UpdateRate)
        Me.Panel_UpdateRate.Controls.Add(Me.Rb_PreviousRatePlus_UpdateRate)
        Me.Panel_UpdateRate.Controls.Add(Me.Rb_FixedRate_UpdateRate)
        Me.Panel_UpdateRate.Controls.Add(Me.Label27)
        Me.Panel_UpdateRate.Controls.Add(Me.ToolStrip2)
        Me.Panel_UpdateRate.Location = New System.Drawing.Point(325, 28)
        Me.Panel_UpdateRate.Name = "Panel_UpdateRate"
        Me.Panel_UpdateRate.Size = New System.Drawing.Size(302, 166)
        Me.Panel_UpdateRate.TabIndex = 236
        Me.Panel_UpdateRate.Visible = False
        '
        'Txt_FixedRate_UpdateRate
        '
        Me.Txt_FixedRate_UpdateRate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FixedRate_UpdateRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_FixedRate_UpdateRate.Location = New System.Drawing.Point(121, 29)
        Me.Txt_FixedRate_UpdateRate.Name = "Txt_FixedRate_UpdateRate"
        Me.Txt_FixedRate_UpdateRate.Size = New System.Drawing.Size(66, 23)
        Me.Txt_FixedRate_UpdateRate.TabIndex = 201
        '
        'Txt_PreviousRatePlus_UpdateRate
        '
        Me.Txt_PreviousRatePlus_UpdateRate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PreviousRatePlus_UpdateRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_PreviousRatePlus_UpdateRate.Location = New System.Drawing.Point(121, 70)
        Me.Txt_PreviousRatePlus_UpdateRate.Name = "Txt_PreviousRatePlus_UpdateRate"
        Me.Txt_PreviousRatePlus_UpdateRate.Size = New System.Drawing.Size(66, 23)
        Me.Txt_PreviousRatePlus_UpdateRate.TabIndex = 200
        '
        'Rb_PreviousRatePlus_UpdateRate
        '
        Me.Rb_PreviousRatePlus_UpdateRate.AutoSize = True
        Me.Rb_PreviousRatePlus_UpdateRate.Location = New System.Drawing.Point(9, 71)
        Me.Rb_PreviousRatePlus_UpdateRate.Name = "Rb_PreviousRatePlus_UpdateRate"
        Me.Rb_PreviousRatePlus_UpdateRate.Size = New System.Drawing.Size(107, 19)
        Me.Rb_PreviousRatePlus_UpdateRate.TabIndex = 197
        Me.Rb_PreviousRatePlus_UpdateRate.Text = "Previous Rate +"
        Me.Rb_PreviousRatePlus_UpdateRate.UseVisualStyleBackColor = True
        '
        'Rb_FixedRate_UpdateRate
        '
        Me.Rb_FixedRate_UpdateRate.AutoSize = True
        Me.Rb_FixedRate_UpdateRate.Checked = True
        Me.Rb_FixedRate_UpdateRate.Location = New System.Drawing.Point(9, 30)
        Me.Rb_FixedRate_UpdateRate.Name = "Rb_FixedRate_UpdateRate"
        Me.Rb_FixedRate_UpdateRate.Size = New System.Drawing.Size(78, 19)
        Me.Rb_FixedRate_UpdateRate.TabIndex = 194
        Me.Rb_FixedRate_UpdateRate.TabStop = True
        Me.Rb_FixedRate_UpdateRate.Text = "Fixed Rate"
        Me.Rb_FixedRate_UpdateRate.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(302, 20)
        Me.Label27.TabIndex = 193
        Me.Label27.Text = "Update Rate"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Cmd_UpdateRateCancel, Me.Cmd_UpdateRateOK})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 137)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(300, 27)
        Me.ToolStrip2.TabIndex = 189
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Cmd_UpdateRateCancel
        '
        Me.Cmd_UpdateRateCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Cmd_UpdateRateCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Cmd_UpdateRateCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Cmd_UpdateRateCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateRateCancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateRateCancel.Image = CType(resources.GetObject("Cmd_UpdateRateCancel.Image"), System.Drawing.Image)
        Me.Cmd_UpdateRateCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_UpdateRateCancel.Name = "Cmd_UpdateRateCancel"
        Me.Cmd_UpdateRateCancel.Size = New System.Drawing.Size(57, 24)
        Me.Cmd_UpdateRateCancel.Text = "Cance&l"
        '
        'Cmd_UpdateRateOK
        '
        Me.Cmd_UpdateRateOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Cmd_UpdateRateOK.BackColor = System.Drawing.Color.SlateGray
        Me.Cmd_UpdateRateOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Cmd_UpdateRateOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_UpdateRateOK.ForeColor = System.Drawing.Color.White
        Me.Cmd_UpdateRateOK.Image = CType(resources.GetObject("Cmd_UpdateRateOK.Image"), System.Drawing.Image)
        Me.Cmd_UpdateRateOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_UpdateRateOK.Name = "Cmd_UpdateRateOK"
        Me.Cmd_UpdateRateOK.Size = New System.Drawing.Size(31, 24)
        Me.Cmd_UpdateRateOK.Text = "&Ok"
        '
        'Panel_ExtendSubscription
        '
        Me.Panel_ExtendSubscription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ExtendSubscription.Controls.Add(Me.Label14)
        Me.Panel_ExtendSubscription.Controls.Add(Me.Txt_EndingDatePlusYearExtendSubscription)
        Me.Panel_ExtendSubscription.Controls.Add(Me.Rb_EndingDatePlusExtendSubscription)
        Me.Panel_ExtendSubscription.Controls.Add(Me.Dt_ExtendSubscriptionFixed)
        Me.Panel_ExtendSubscription.Controls.Add(Me.Rb_FixedDateExtendSubcription)
        Me.Panel_ExtendSubscription.Controls.Add(Me.Label18)
        Me.Panel_ExtendSubscription.Controls.Add(Me.ToolStrip1)
        Me.Panel_ExtendSubscription.Location = New System.Drawing.Point(584, 82)
        Me.Panel_ExtendSubscription.Name = "Panel_ExtendSubscription"
        Me.Panel_ExtendSubscription.Size = New System.Drawing.Size(302, 166)
        Me.Panel_ExtendSubscription.TabIndex = 235
        Me.Panel_ExtendSubscription.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(166, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 15)
        Me.Label14.TabIndex = 201
        Me.Label14.Text = "Year(s)"
        '
        'Txt_EndingDatePlusYearExtendSubscription
        '
        Me.Txt_EndingDatePlusYearExtendSubscription.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EndingDatePlusYearExtendSubscription.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_EndingDatePlusYearExtendSubscription.Location = New System.Drawing.Point(121, 70)
        Me.Txt_EndingDatePlusYearExtendSubscription.Name = "Txt_EndingDatePlusYearExtendSubscription"
        Me.Txt_EndingDatePlusYearExtendSubscription.Size = New System.Drawing.Size(39, 23)
        Me.Txt_EndingDatePlusYearExtendSubscription.TabIndex = 200
        '
        'Rb_EndingDatePlusExtendSubscription
        '
        Me.Rb_EndingDatePlusExtendSubscription.AutoSize = True
        Me.Rb_EndingDatePlusExtendSubscription.Location = New System.Drawing.Point(9, 71)
        Me.Rb_EndingDatePlusExtendSubscription.Name = "Rb_EndingDatePlusExtendSubscription"
        Me.Rb_EndingDatePlusExtendSubscription.Size = New System.Drawing.Size(100, 19)
        Me.Rb_EndingDatePlusExtendSubscription.TabIndex = 197
        Me.Rb_EndingDatePlusExtendSubscription.Text = "Ending Date +"
        Me.Rb_EndingDatePlusExtendSubscription.UseVisualStyleBackColor = True
        '
        'Dt_ExtendSubscriptionFixed
        '
        Me.Dt_ExtendSubscriptionFixed.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ExtendSubscriptionFixed.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExtendSubscriptionFixed.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Dt_ExtendSubscriptionFixed.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExtendSubscriptionFixed.Location = New System.Drawing.Point(98, 30)
        Me.Dt_ExtendSubscriptionFixed.Name = "Dt_ExtendSubscriptionFixed"
        Me.Dt_ExtendSubscriptionFixed.Size = New System.Drawing.Size(175, 23)
        Me.Dt_ExtendSubscriptionFixed.TabIndex = 195
        '
        'Rb_FixedDateExtendSubcription
        '
        Me.Rb_FixedDateExtendSubcription.AutoSize = True
        Me.Rb_FixedDateExtendSubcription.Checked = True
        Me.Rb_FixedDateExtendSubcription.Location = New System.Drawing.Point(9, 30)
        Me.Rb_FixedDateExtendSubcription.Name = "Rb_FixedDateExtendSubcription"
        Me.Rb_FixedDateExtendSubcription.Size = New System.Drawing.Size(79, 19)
        Me.Rb_FixedDateExtendSubcription.TabIndex = 194
        Me.Rb_FixedDateExtendSubcription.TabStop = True
        Me.Rb_FixedDateExtendSubcription.Text = "Fixed Date"
        Me.Rb_FixedDateExtendSubcription.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(302, 20)
        Me.Label18.TabIndex = 193
        Me.Label18.Text = "Extend Subscription"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ExtendSubscriptionCancel, Me.Tb_ExtendSubscriptionOk})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 137)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(300, 27)
        Me.ToolStrip1.TabIndex = 189
        Me.ToolStrip1.Text = "ToolStrip2"
        '
        'Tb_ExtendSubscriptionCancel
        '
        Me.Tb_ExtendSubscriptionCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ExtendSubscriptionCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ExtendSubscriptionCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ExtendSubscriptionCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ExtendSubscriptionCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ExtendSubscriptionCancel.Image = CType(resources.GetObject("Tb_ExtendSubscriptionCancel.Image"), System.Drawing.Image)
        Me.Tb_ExtendSubscriptionCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ExtendSubscriptionCancel.Name = "Tb_ExtendSubscriptionCancel"
        Me.Tb_ExtendSubscriptionCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ExtendSubscriptionCancel.Text = "Cance&l"
        '
        'Tb_ExtendSubscriptionOk
        '
        Me.Tb_ExtendSubscriptionOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ExtendSubscriptionOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ExtendSubscriptionOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ExtendSubscriptionOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ExtendSubscriptionOk.ForeColor = System.Drawing.Color.White
        Me.Tb_ExtendSubscriptionOk.Image = CType(resources.GetObject("Tb_ExtendSubscriptionOk.Image"), System.Drawing.Image)
        Me.Tb_ExtendSubscriptionOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ExtendSubscriptionOk.Name = "Tb_ExtendSubscriptionOk"
        Me.Tb_ExtendSubscriptionOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ExtendSubscriptionOk.Text = "&Ok"
        '
        'Panel_UpdateEndingDate
        '
        Me.Panel_UpdateEndingDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Label12)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Txt_EndingDatePlusYear)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Label11)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Txt_StartingDatePlusYear)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Rb_EndingDatePlus)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Rb_StartingDatePlus)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Dt_UpdateEndingDateFixed)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Rb_FixedDate)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Lbl_UpdateEndingDate)
        Me.Panel_UpdateEndingDate.Controls.Add(Me.Tb_PanelUpdateEndingDate)
        Me.Panel_UpdateEndingDate.Location = New System.Drawing.Point(352, 109)
        Me.Panel_UpdateEndingDate.Name = "Panel_UpdateEndingDate"
        Me.Panel_UpdateEndingDate.Size = New System.Drawing.Size(302, 166)
        Me.Panel_UpdateEndingDate.TabIndex = 234
        Me.Panel_UpdateEndingDate.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(166, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 15)
        Me.Label12.TabIndex = 201
        Me.Label12.Text = "Year(s)"
        '
        'Txt_EndingDatePlusYear
        '
        Me.Txt_EndingDatePlusYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EndingDatePlusYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_EndingDatePlusYear.Location = New System.Drawing.Point(121, 104)
        Me.Txt_EndingDatePlusYear.Name = "Txt_EndingDatePlusYear"
        Me.Txt_EndingDatePlusYear.Size = New System.Drawing.Size(39, 23)
        Me.Txt_EndingDatePlusYear.TabIndex = 200
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(166, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 15)
        Me.Label11.TabIndex = 199
        Me.Label11.Text = "Year(s)"
        '
        'Txt_StartingDatePlusYear
        '
        Me.Txt_StartingDatePlusYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_StartingDatePlusYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_StartingDatePlusYear.Location = New System.Drawing.Point(121, 66)
        Me.Txt_StartingDatePlusYear.Name = "Txt_StartingDatePlusYear"
        Me.Txt_StartingDatePlusYear.Size = New System.Drawing.Size(39, 23)
        Me.Txt_StartingDatePlusYear.TabIndex = 198
        '
        'Rb_EndingDatePlus
        '
        Me.Rb_EndingDatePlus.AutoSize = True
        Me.Rb_EndingDatePlus.Location = New System.Drawing.Point(9, 105)
        Me.Rb_EndingDatePlus.Name = "Rb_EndingDatePlus"
        Me.Rb_EndingDatePlus.Size = New System.Drawing.Size(100, 19)
        Me.Rb_EndingDatePlus.TabIndex = 197
        Me.Rb_EndingDatePlus.Text = "Ending Date +"
        Me.Rb_EndingDatePlus.UseVisualStyleBackColor = True
        '
        'Rb_StartingDatePlus
        '
        Me.Rb_StartingDatePlus.AutoSize = True
        Me.Rb_StartingDatePlus.Location = New System.Drawing.Point(9, 67)
        Me.Rb_StartingDatePlus.Name = "Rb_StartingDatePlus"
        Me.Rb_StartingDatePlus.Size = New System.Drawing.Size(104, 19)
        Me.Rb_StartingDatePlus.TabIndex = 196
        Me.Rb_StartingDatePlus.Text = "Starting Date +"
        Me.Rb_StartingDatePlus.UseVisualStyleBackColor = True
        '
        'Dt_UpdateEndingDateFixed
        '
        Me.Dt_UpdateEndingDateFixed.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_UpdateEndingDateFixed.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_UpdateEndingDateFixed.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Dt_UpdateEndingDateFixed.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_UpdateEndingDateFixed.Location = New System.Drawing.Point(98, 30)
        Me.Dt_UpdateEndingDateFixed.Name = "Dt_UpdateEndingDateFixed"
        Me.Dt_UpdateEndingDateFixed.Size = New System.Drawing.Size(175, 23)
        Me.Dt_UpdateEndingDateFixed.TabIndex = 195
        '
        'Rb_FixedDate
        '
        Me.Rb_FixedDate.AutoSize = True
        Me.Rb_FixedDate.Checked = True
        Me.Rb_FixedDate.Location = New System.Drawing.Point(9, 30)
        Me.Rb_FixedDate.Name = "Rb_FixedDate"
        Me.Rb_FixedDate.Size = New System.Drawing.Size(79, 19)
        Me.Rb_FixedDate.TabIndex = 194
        Me.Rb_FixedDate.TabStop = True
        Me.Rb_FixedDate.Text = "Fixed Date"
        Me.Rb_FixedDate.UseVisualStyleBackColor = True
        '
        'Lbl_UpdateEndingDate
        '
        Me.Lbl_UpdateEndingDate.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_UpdateEndingDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_UpdateEndingDate.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_UpdateEndingDate.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_UpdateEndingDate.Name = "Lbl_UpdateEndingDate"
        Me.Lbl_UpdateEndingDate.Size = New System.Drawing.Size(302, 20)
        Me.Lbl_UpdateEndingDate.TabIndex = 193
        Me.Lbl_UpdateEndingDate.Text = "Update Ending Date"
        Me.Lbl_UpdateEndingDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_PanelUpdateEndingDate
        '
        Me.Tb_PanelUpdateEndingDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_PanelUpdateEndingDate.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_PanelUpdateEndingDate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_UpdateEndingDateCancel, Me.Tb_UpdateEndingDateOk})
        Me.Tb_PanelUpdateEndingDate.Location = New System.Drawing.Point(0, 137)
        Me.Tb_PanelUpdateEndingDate.Name = "Tb_PanelUpdateEndingDate"
        Me.Tb_PanelUpdateEndingDate.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_PanelUpdateEndingDate.Size = New System.Drawing.Size(300, 27)
        Me.Tb_PanelUpdateEndingDate.TabIndex = 189
        Me.Tb_PanelUpdateEndingDate.Text = "ToolStrip2"
        '
        'Tb_UpdateEndingDateCancel
        '
        Me.Tb_UpdateEndingDateCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_UpdateEndingDateCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_UpdateEndingDateCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_UpdateEndingDateCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_UpdateEndingDateCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_UpdateEndingDateCancel.Image = CType(resources.GetObject("Tb_UpdateEndingDateCancel.Image"), System.Drawing.Image)
        Me.Tb_UpdateEndingDateCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_UpdateEndingDateCancel.Name = "Tb_UpdateEndingDateCancel"
        Me.Tb_UpdateEndingDateCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_UpdateEndingDateCancel.Text = "Cance&l"
        '
        'Tb_UpdateEndingDateOk
        '
        Me.Tb_UpdateEndingDateOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_UpdateEndingDateOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_UpdateEndingDateOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_UpdateEndingDateOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_UpdateEndingDateOk.ForeColor = System.Drawing.Color.White
        Me.Tb_UpdateEndingDateOk.Image = CType(resources.GetObject("Tb_UpdateEndingDateOk.Image"), System.Drawing.Image)
        Me.Tb_UpdateEndingDateOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_UpdateEndingDateOk.Name = "Tb_UpdateEndingDateOk"
        Me.Tb_UpdateEndingDateOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_UpdateEndingDateOk.Text = "&Ok"
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_TvwSelectAll, Me.Tb_TvwSelectNone, Me.ToolStripSeparator1, Me.Tb_ActionDeleteSelected, Me.Tb_ActionUpdateEndingDateSelected, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.Txt_StandingCount, Me.ToolStripLabel3, Me.Txt_StandingAt, Me.ToolStripLabel1, Me.Tb_ActionExtendSubscriptionSelected, Me.Tb_ActionUpdateRateSelected})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 306)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1007, 25)
        Me.tb_ResultActions.TabIndex = 233
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_TvwSelectAll
        '
        Me.Tb_TvwSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_TvwSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TvwSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TvwSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_TvwSelectAll.Image = CType(resources.GetObject("Tb_TvwSelectAll.Image"), System.Drawing.Image)
        Me.Tb_TvwSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TvwSelectAll.Name = "Tb_TvwSelectAll"
        Me.Tb_TvwSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_TvwSelectAll.Text = "Select &All"
        '
        'Tb_TvwSelectNone
        '
        Me.Tb_TvwSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_TvwSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TvwSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TvwSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_TvwSelectNone.Image = CType(resources.GetObject("Tb_TvwSelectNone.Image"), System.Drawing.Image)
        Me.Tb_TvwSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TvwSelectNone.Name = "Tb_TvwSelectNone"
        Me.Tb_TvwSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_TvwSelectNone.Text = "Select N&one"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_ActionDeleteSelected
        '
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.OrangeRed
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(44, 22)
        Me.Tb_ActionDeleteSelected.Text = "Delete"
        '
        'Tb_ActionUpdateEndingDateSelected
        '
        Me.Tb_ActionUpdateEndingDateSelected.BackColor = System.Drawing.Color.Yellow
        Me.Tb_ActionUpdateEndingDateSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionUpdateEndingDateSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionUpdateEndingDateSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionUpdateEndingDateSelected.Image = CType(resources.GetObject("Tb_ActionUpdateEndingDateSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionUpdateEndingDateSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionUpdateEndingDateSelected.Name = "Tb_ActionUpdateEndingDateSelected"
        Me.Tb_ActionUpdateEndingDateSelected.Size = New System.Drawing.Size(116, 22)
        Me.Tb_ActionUpdateEndingDateSelected.Text = "Update Ending Date"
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
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel6.Image = CType(resources.GetObject("ToolStripLabel6.Image"), System.Drawing.Image)
        Me.ToolStripLabel6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel6.Text = "of"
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
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Image = CType(resources.GetObject("ToolStripLabel2.Image"), System.Drawing.Image)
        Me.ToolStripLabel2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel2.Text = "Selected :"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Txt_StandingCount
        '
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingCount.Text = "0"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel3.Text = "of"
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingAt.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripLabel1.Text = "Standing at: "
        '
        'Tb_ActionExtendSubscriptionSelected
        '
        Me.Tb_ActionExtendSubscriptionSelected.BackColor = System.Drawing.Color.SeaGreen
        Me.Tb_ActionExtendSubscriptionSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionExtendSubscriptionSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionExtendSubscriptionSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionExtendSubscriptionSelected.Image = CType(resources.GetObject("Tb_ActionExtendSubscriptionSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionExtendSubscriptionSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionExtendSubscriptionSelected.Name = "Tb_ActionExtendSubscriptionSelected"
        Me.Tb_ActionExtendSubscriptionSelected.Size = New System.Drawing.Size(119, 22)
        Me.Tb_ActionExtendSubscriptionSelected.Text = "Extend Subscriptions"
        '
        'Tb_ActionUpdateRateSelected
        '
        Me.Tb_ActionUpdateRateSelected.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_ActionUpdateRateSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionUpdateRateSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionUpdateRateSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionUpdateRateSelected.Image = CType(resources.GetObject("Tb_ActionUpdateRateSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionUpdateRateSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionUpdateRateSelected.Name = "Tb_ActionUpdateRateSelected"
        Me.Tb_ActionUpdateRateSelected.Size = New System.Drawing.Size(75, 22)
        Me.Tb_ActionUpdateRateSelected.Text = "Update Rate"
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Rate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Rate.Location = New System.Drawing.Point(707, 105)
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.Size = New System.Drawing.Size(58, 23)
        Me.Txt_Rate.TabIndex = 203
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(652, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 15)
        Me.Label10.TabIndex = 202
        Me.Label10.Text = "Rate"
        '
        'Dt_ValidOn
        '
        Me.Dt_ValidOn.Checked = False
        Me.Dt_ValidOn.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ValidOn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ValidOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ValidOn.Location = New System.Drawing.Point(707, 73)
        Me.Dt_ValidOn.Name = "Dt_ValidOn"
        Me.Dt_ValidOn.ShowCheckBox = True
        Me.Dt_ValidOn.Size = New System.Drawing.Size(131, 23)
        Me.Dt_ValidOn.TabIndex = 201
        Me.Dt_ValidOn.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(652, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 15)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "Valid on"
        '
        'Lbl_Active
        '
        Me.Lbl_Active.AutoSize = True
        Me.Lbl_Active.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Active.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Active.Location = New System.Drawing.Point(652, 49)
        Me.Lbl_Active.Name = "Lbl_Active"
        Me.Lbl_Active.Size = New System.Drawing.Size(40, 15)
        Me.Lbl_Active.TabIndex = 198
        Me.Lbl_Active.Text = "Active"
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"No", "Yes", "-All-"})
        Me.Cmb_Active.Location = New System.Drawing.Point(707, 45)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(101, 23)
        Me.Cmb_Active.TabIndex = 197
        '
        'Txt_CustIdFind
        '
        Me.Txt_CustIdFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_CustIdFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CustIdFind.Location = New System.Drawing.Point(63, 45)
        Me.Txt_CustIdFind.Name = "Txt_CustIdFind"
        Me.Txt_CustIdFind.Size = New System.Drawing.Size(49, 20)
        Me.Txt_CustIdFind.TabIndex = 6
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
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(3, 142)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Results.Size = New System.Drawing.Size(996, 158)
        Me.Grd_Results.TabIndex = 12
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.AutoSize = True
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(892, 107)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(107, 29)
        Me.Cmd_ShowResults.TabIndex = 11
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Attrib1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Serial, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_StartingFrom, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_StartingTo, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_EndingFrom, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_EndingTo, 1, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(401, 45)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 166.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(240, 86)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(123, 5)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(94, 15)
        Me.Lbl_Attrib1.TabIndex = 13020
        Me.Lbl_Attrib1.Text = "Ending date b/w"
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 5)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(98, 15)
        Me.Lbl_Serial.TabIndex = 13018
        Me.Lbl_Serial.Text = "Starting date B/w"
        '
        'Dt_StartingFrom
        '
        Me.Dt_StartingFrom.Checked = False
        Me.Dt_StartingFrom.CustomFormat = "MMM dd, yyyy"
        Me.Dt_StartingFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_StartingFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_StartingFrom.Location = New System.Drawing.Point(3, 28)
        Me.Dt_StartingFrom.Name = "Dt_StartingFrom"
        Me.Dt_StartingFrom.ShowCheckBox = True
        Me.Dt_StartingFrom.Size = New System.Drawing.Size(109, 23)
        Me.Dt_StartingFrom.TabIndex = 13021
        Me.Dt_StartingFrom.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Dt_StartingTo
        '
        Me.Dt_StartingTo.Checked = False
        Me.Dt_StartingTo.CustomFormat = "MMM dd, yyyy"
        Me.Dt_StartingTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_StartingTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_StartingTo.Location = New System.Drawing.Point(3, 57)
        Me.Dt_StartingTo.Name = "Dt_StartingTo"
        Me.Dt_StartingTo.ShowCheckBox = True
        Me.Dt_StartingTo.Size = New System.Drawing.Size(109, 23)
        Me.Dt_StartingTo.TabIndex = 13022
        Me.Dt_StartingTo.Value = New Date(2013, 2, 23, 23, 59, 0, 0)
        '
        'Dt_EndingFrom
        '
        Me.Dt_EndingFrom.Checked = False
        Me.Dt_EndingFrom.CustomFormat = "MMM dd, yyyy"
        Me.Dt_EndingFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_EndingFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_EndingFrom.Location = New System.Drawing.Point(123, 28)
        Me.Dt_EndingFrom.Name = "Dt_EndingFrom"
        Me.Dt_EndingFrom.ShowCheckBox = True
        Me.Dt_EndingFrom.Size = New System.Drawing.Size(109, 23)
        Me.Dt_EndingFrom.TabIndex = 13023
        Me.Dt_EndingFrom.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Dt_EndingTo
        '
        Me.Dt_EndingTo.Checked = False
        Me.Dt_EndingTo.CustomFormat = "MMM dd, yyyy"
        Me.Dt_EndingTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_EndingTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_EndingTo.Location = New System.Drawing.Point(123, 57)
        Me.Dt_EndingTo.Name = "Dt_EndingTo"
        Me.Dt_EndingTo.ShowCheckBox = True
        Me.Dt_EndingTo.Size = New System.Drawing.Size(109, 23)
        Me.Dt_EndingTo.TabIndex = 13024
        Me.Dt_EndingTo.Value = New Date(2013, 2, 23, 23, 59, 0, 0)
        '
        'Txt_RefFind
        '
        Me.Txt_RefFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RefFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_RefFind.Location = New System.Drawing.Point(242, 10)
        Me.Txt_RefFind.Name = "Txt_RefFind"
        Me.Txt_RefFind.Size = New System.Drawing.Size(98, 23)
        Me.Txt_RefFind.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(209, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(27, 15)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "Ref."
        '
        'Txt_RemarksFind
        '
        Me.Txt_RemarksFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RemarksFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_RemarksFind.Location = New System.Drawing.Point(63, 93)
        Me.Txt_RemarksFind.Name = "Txt_RemarksFind"
        Me.Txt_RemarksFind.Size = New System.Drawing.Size(332, 23)
        Me.Txt_RemarksFind.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(8, 97)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 15)
        Me.Label26.TabIndex = 192
        Me.Label26.Text = "Remarks"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(8, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 15)
        Me.Label13.TabIndex = 189
        Me.Label13.Text = "Head"
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(63, 10)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(138, 23)
        Me.Cmb_LetterHeadFind.TabIndex = 0
        '
        'SlcMultiCombo_CustomerFind
        '
        Me.SlcMultiCombo_CustomerFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerFind.Location = New System.Drawing.Point(118, 45)
        Me.SlcMultiCombo_CustomerFind.MyId = ""
        Me.SlcMultiCombo_CustomerFind.MyText = ""
        Me.SlcMultiCombo_CustomerFind.Name = "SlcMultiCombo_CustomerFind"
        Me.SlcMultiCombo_CustomerFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustomerFind.TabIndex = 7
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(63, 69)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(8, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 15)
        Me.Label16.TabIndex = 188
        Me.Label16.Text = "Item"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(8, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 15)
        Me.Label17.TabIndex = 187
        Me.Label17.Text = "Party"
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(781, 10)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 23)
        Me.Dt_To.TabIndex = 5
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(759, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 15)
        Me.Label19.TabIndex = 186
        Me.Label19.Text = "To"
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(630, 10)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(121, 23)
        Me.Dt_From.TabIndex = 4
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(564, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 15)
        Me.Label20.TabIndex = 185
        Me.Label20.Text = "From Date"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(499, 10)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(58, 23)
        Me.Txt_VoucherIdTo.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(462, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 15)
        Me.Label21.TabIndex = 184
        Me.Label21.Text = "To #"
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(400, 10)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(58, 23)
        Me.Txt_VoucherIdFrom.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(356, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "From #"
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1007, 331)
        Me.Tab_Setup.TabIndex = 3
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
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
        Me.Cmd_ShowMenu.TabIndex = 13079
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1015, 34)
        Me.Lbl_FormCaption.TabIndex = 13078
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.Tb_Print, Me.Tb_Copy, Me.Tb_Paste, Me.tb_close})
        Me.Tb_Main.Location = New System.Drawing.Point(2, 35)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(286, 39)
        Me.Tb_Main.TabIndex = 13077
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
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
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
        'Tb_Copy
        '
        Me.Tb_Copy.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Copy.ForeColor = System.Drawing.Color.White
        Me.Tb_Copy.Image = CType(resources.GetObject("Tb_Copy.Image"), System.Drawing.Image)
        Me.Tb_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Copy.Name = "Tb_Copy"
        Me.Tb_Copy.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Copy.Text = "Copy"
        Me.Tb_Copy.Visible = False
        '
        'Tb_Paste
        '
        Me.Tb_Paste.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Paste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Paste.ForeColor = System.Drawing.Color.White
        Me.Tb_Paste.Image = CType(resources.GetObject("Tb_Paste.Image"), System.Drawing.Image)
        Me.Tb_Paste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Paste.Name = "Tb_Paste"
        Me.Tb_Paste.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Paste.Text = "Paste"
        Me.Tb_Paste.Visible = False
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
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(411, 43)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(220, 25)
        Me.Cmb_FiscalYear.TabIndex = 13073
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(336, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 17)
        Me.Label8.TabIndex = 13075
        Me.Label8.Text = "Fiscal Year"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(718, 44)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(281, 25)
        Me.Cmb_Company.TabIndex = 13074
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(649, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 17)
        Me.Label9.TabIndex = 13076
        Me.Label9.Text = "Company"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 488)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.ShowItemToolTips = False
        Me.Tb_Navigation.Size = New System.Drawing.Size(1015, 33)
        Me.Tb_Navigation.TabIndex = 13080
        Me.Tb_Navigation.Text = "ToolStrip2"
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
        'Frm_Subscription
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1015, 521)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Tab_Main)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Subscription"
        Me.Text = "Subscription"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_AddDeleteEditD.ResumeLayout(False)
        Me.Tb_AddDeleteEditD.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.Tab_Status.ResumeLayout(False)
        Me.Tab_Status.PerformLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_List.ResumeLayout(False)
        Me.Tab_List.PerformLayout()
        Me.Panel_UpdateRate.ResumeLayout(False)
        Me.Panel_UpdateRate.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel_ExtendSubscription.ResumeLayout(False)
        Me.Panel_ExtendSubscription.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel_UpdateEndingDate.ResumeLayout(False)
        Me.Panel_UpdateEndingDate.PerformLayout()
        Me.Tb_PanelUpdateEndingDate.ResumeLayout(False)
        Me.Tb_PanelUpdateEndingDate.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
