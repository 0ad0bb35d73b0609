Partial Class Frm_SizingOrder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SizingOrder))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Dt_SizingOrder = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DtSaleTax = New System.Windows.Forms.Label()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.lbl_Remarks = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Txt_RequiredQuality = New System.Windows.Forms.TextBox()
        Me.Lbl_RequiredQuality = New System.Windows.Forms.Label()
        Me.Lbl_YarnBags = New System.Windows.Forms.Label()
        Me.Cmb_YarnBags = New System.Windows.Forms.ComboBox()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Txt_CustomerCellNo = New System.Windows.Forms.Label()
        Me.Txt_CustomerDetail = New System.Windows.Forms.Label()
        Me.Lbl_PartyName = New System.Windows.Forms.Label()
        Me.lbl_Ref = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Entry = New System.Windows.Forms.TabPage()
        Me.ULabelX1 = New iGreen.Controls.uControls.uLabelX.uLabelX()
        Me.Cmd_ResizeFlpMaster = New System.Windows.Forms.Button()
        Me.Flp_Master = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_DisplayId = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_DatedSaletax = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Ref = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_PartyCode = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PartyCode = New System.Windows.Forms.Label()
        Me.Txt_CustId = New System.Windows.Forms.TextBox()
        Me.Tlp_PartyName = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_RequiredQuality = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_YarnBrand = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_YarnBrand = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_YarnBrand = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_YarnCount = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_YarnCount = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_YarnCount = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_YarnType = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_YarnType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_YarnType = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_YarnBags = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_YarnBags = New System.Windows.Forms.TextBox()
        Me.Tlp_ConesInAbag = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_ConesInAbag = New System.Windows.Forms.Label()
        Me.Cmb_ConesInAbag = New System.Windows.Forms.ComboBox()
        Me.txt_ConesInAbag = New System.Windows.Forms.TextBox()
        Me.Tlp_BeamSpace = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_BeamSpace = New System.Windows.Forms.Label()
        Me.Cmb_BeamSpace = New System.Windows.Forms.ComboBox()
        Me.Txt_BeamSpace = New System.Windows.Forms.TextBox()
        Me.Tlp_BeamBrand = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_BeamBrand = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BeamBrand = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_BagsUseInWarping = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_BagsUseInWarping = New System.Windows.Forms.Label()
        Me.Cmb_BagsUseInWarping = New System.Windows.Forms.ComboBox()
        Me.Txt_BagsUseInWarping = New System.Windows.Forms.TextBox()
        Me.Tlp_Ends = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Ends = New System.Windows.Forms.Label()
        Me.Txt_Ends = New System.Windows.Forms.TextBox()
        Me.Tlp_ConeLength = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_ConeLength = New System.Windows.Forms.Label()
        Me.Cmb_ConeLength = New System.Windows.Forms.ComboBox()
        Me.Txt_ConeLength = New System.Windows.Forms.TextBox()
        Me.Tlp_WarpingBeam = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_WarpingBeam = New System.Windows.Forms.Label()
        Me.Cmb_WarpingBeam = New System.Windows.Forms.ComboBox()
        Me.Txt_WarpingBeam = New System.Windows.Forms.TextBox()
        Me.Tlp_WarpingLength = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_WarpingLength = New System.Windows.Forms.Label()
        Me.Cmb_WarpingLength = New System.Windows.Forms.ComboBox()
        Me.Txt_WarpingLength = New System.Windows.Forms.TextBox()
        Me.Tlp_RequiredSizedBeam = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RequiredSizedBeam = New System.Windows.Forms.Label()
        Me.Cmb_RequiredSizedBeam = New System.Windows.Forms.ComboBox()
        Me.Txt_RequiredSizedBeam = New System.Windows.Forms.TextBox()
        Me.Tlp_RequiredLengthPerBeam = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RequiredLengthPerBeam = New System.Windows.Forms.Label()
        Me.Cmb_RequiredLengthPerBeam = New System.Windows.Forms.ComboBox()
        Me.Txt_RequiredLengthPerBeam = New System.Windows.Forms.TextBox()
        Me.Tlp_YarnWeight = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_YarnWeight = New System.Windows.Forms.Label()
        Me.Cmb_YarnWeight = New System.Windows.Forms.ComboBox()
        Me.Txt_YarnWeight = New System.Windows.Forms.TextBox()
        Me.Tlp_Remarks = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_MoveFlpMaster = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Status = New System.Windows.Forms.TabPage()
        Me.Tab_List = New System.Windows.Forms.TabPage()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.Flp_List = New System.Windows.Forms.FlowLayoutPanel()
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
        Me.Tlp_ItemFind = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_ItemFind = New slcMultiCombo.slcMultiCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Tlp_RemarksFind = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_RemarksFind = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Grd_PicsD = New System.Windows.Forms.DataGridView()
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo1 = New slcMultiCombo.slcMultiCombo()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        Me.Flp_Master.SuspendLayout()
        Me.Tlp_DisplayId.SuspendLayout()
        Me.Tlp_DatedSaletax.SuspendLayout()
        Me.Tlp_Ref.SuspendLayout()
        Me.Tlp_PartyCode.SuspendLayout()
        Me.Tlp_PartyName.SuspendLayout()
        Me.Tlp_RequiredQuality.SuspendLayout()
        Me.Tlp_YarnBrand.SuspendLayout()
        Me.Tlp_YarnCount.SuspendLayout()
        Me.Tlp_YarnType.SuspendLayout()
        Me.Tlp_YarnBags.SuspendLayout()
        Me.Tlp_ConesInAbag.SuspendLayout()
        Me.Tlp_BeamSpace.SuspendLayout()
        Me.Tlp_BeamBrand.SuspendLayout()
        Me.Tlp_BagsUseInWarping.SuspendLayout()
        Me.Tlp_Ends.SuspendLayout()
        Me.Tlp_ConeLength.SuspendLayout()
        Me.Tlp_WarpingBeam.SuspendLayout()
        Me.Tlp_WarpingLength.SuspendLayout()
        Me.Tlp_RequiredSizedBeam.SuspendLayout()
        Me.Tlp_RequiredLengthPerBeam.SuspendLayout()
        Me.Tlp_YarnWeight.SuspendLayout()
        Me.Tlp_Remarks.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tab_List.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Flp_List.SuspendLayout()
        Me.Tlp_DateFindFromTo.SuspendLayout()
        Me.Tlp_VoucherIdFromTo.SuspendLayout()
        Me.Tlp_RefFind.SuspendLayout()
        Me.Tlp_CustomerFind.SuspendLayout()
        Me.Tlp_ItemFind.SuspendLayout()
        Me.Tlp_RemarksFind.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_PicsD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dt_SizingOrder
        '
        Me.Dt_SizingOrder.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_SizingOrder.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_SizingOrder.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_SizingOrder.Location = New System.Drawing.Point(104, 3)
        Me.Dt_SizingOrder.Name = "Dt_SizingOrder"
        Me.Dt_SizingOrder.Size = New System.Drawing.Size(177, 22)
        Me.Dt_SizingOrder.TabIndex = 0
        '
        'Lbl_DtSaleTax
        '
        Me.Lbl_DtSaleTax.AutoSize = True
        Me.Lbl_DtSaleTax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DtSaleTax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DtSaleTax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DtSaleTax.Name = "Lbl_DtSaleTax"
        Me.Lbl_DtSaleTax.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_DtSaleTax.TabIndex = 164
        Me.Lbl_DtSaleTax.Text = "Date"
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(1194, 40)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(279, 48)
        Me.Txt_Remarks.TabIndex = 22
        '
        'lbl_Remarks
        '
        Me.lbl_Remarks.AutoSize = True
        Me.lbl_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Remarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Remarks.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Remarks.Name = "lbl_Remarks"
        Me.lbl_Remarks.Size = New System.Drawing.Size(50, 13)
        Me.lbl_Remarks.TabIndex = 157
        Me.lbl_Remarks.Text = "Remarks"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Ref.MaxLength = 249
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(177, 22)
        Me.Txt_Ref.TabIndex = 1
        '
        'Txt_RequiredQuality
        '
        Me.Txt_RequiredQuality.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RequiredQuality.Location = New System.Drawing.Point(104, 3)
        Me.Txt_RequiredQuality.MaxLength = 249
        Me.Txt_RequiredQuality.Name = "Txt_RequiredQuality"
        Me.Txt_RequiredQuality.Size = New System.Drawing.Size(279, 22)
        Me.Txt_RequiredQuality.TabIndex = 13
        '
        'Lbl_RequiredQuality
        '
        Me.Lbl_RequiredQuality.AutoSize = True
        Me.Lbl_RequiredQuality.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RequiredQuality.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RequiredQuality.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_RequiredQuality.Name = "Lbl_RequiredQuality"
        Me.Lbl_RequiredQuality.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_RequiredQuality.TabIndex = 175
        Me.Lbl_RequiredQuality.Text = "RequiredQuality"
        '
        'Lbl_YarnBags
        '
        Me.Lbl_YarnBags.AutoSize = True
        Me.Lbl_YarnBags.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_YarnBags.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_YarnBags.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_YarnBags.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_YarnBags.Name = "Lbl_YarnBags"
        Me.Lbl_YarnBags.Size = New System.Drawing.Size(54, 13)
        Me.Lbl_YarnBags.TabIndex = 173
        Me.Lbl_YarnBags.Text = "YarnBags"
        '
        'Cmb_YarnBags
        '
        Me.Cmb_YarnBags.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_YarnBags.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_YarnBags.FormattingEnabled = True
        Me.Cmb_YarnBags.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_YarnBags.Name = "Cmb_YarnBags"
        Me.Cmb_YarnBags.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_YarnBags.TabIndex = 1
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(94, 22)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Txt_CustomerCellNo
        '
        Me.Txt_CustomerCellNo.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerCellNo.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerCellNo.Location = New System.Drawing.Point(104, 52)
        Me.Txt_CustomerCellNo.Name = "Txt_CustomerCellNo"
        Me.Txt_CustomerCellNo.Size = New System.Drawing.Size(274, 22)
        Me.Txt_CustomerCellNo.TabIndex = 166
        Me.Txt_CustomerCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerDetail
        '
        Me.Txt_CustomerDetail.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerDetail.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerDetail.Location = New System.Drawing.Point(104, 26)
        Me.Txt_CustomerDetail.Name = "Txt_CustomerDetail"
        Me.Txt_CustomerDetail.Size = New System.Drawing.Size(274, 20)
        Me.Txt_CustomerDetail.TabIndex = 165
        Me.Txt_CustomerDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PartyName
        '
        Me.Lbl_PartyName.AutoSize = True
        Me.Lbl_PartyName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyName.Name = "Lbl_PartyName"
        Me.Lbl_PartyName.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_PartyName.TabIndex = 162
        Me.Lbl_PartyName.Text = "Party Name"
        '
        'lbl_Ref
        '
        Me.lbl_Ref.AutoSize = True
        Me.lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Ref.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Ref.Name = "lbl_Ref"
        Me.lbl_Ref.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Ref.TabIndex = 161
        Me.lbl_Ref.Text = "Ref."
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(44, 13)
        Me.Lbl_DisplayId.TabIndex = 153
        Me.Lbl_DisplayId.Text = "Trans #"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tb_Navigation.AutoSize = False
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(3, 500)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.ShowItemToolTips = False
        Me.Tb_Navigation.Size = New System.Drawing.Size(752, 33)
        Me.Tb_Navigation.TabIndex = 3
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
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_Status)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 70)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1242, 574)
        Me.Tab_Main.TabIndex = 201
        '
        'Tab_Entry
        '
        Me.Tab_Entry.BackColor = System.Drawing.Color.White
        Me.Tab_Entry.Controls.Add(Me.ULabelX1)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Flp_Master)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MoveFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Tb_Main)
        Me.Tab_Entry.Controls.Add(Me.Tb_Navigation)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(1234, 536)
        Me.Tab_Entry.TabIndex = 0
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'ULabelX1
        '
        Me.ULabelX1.BorderColor = System.Drawing.Color.White
        Me.ULabelX1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.Bottom
        Me.ULabelX1.BorderWidth = 1.0!
        Me.ULabelX1.Image = Nothing
        Me.ULabelX1.Location = New System.Drawing.Point(196, 30)
        Me.ULabelX1.Name = "ULabelX1"
        Me.ULabelX1.Size = New System.Drawing.Size(197, 23)
        Me.ULabelX1.Text = "uLabelX1"
        Me.ULabelX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ResizeFlpMaster
        '
        Me.Cmd_ResizeFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeFlpMaster.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeFlpMaster.Location = New System.Drawing.Point(27, 43)
        Me.Cmd_ResizeFlpMaster.Name = "Cmd_ResizeFlpMaster"
        Me.Cmd_ResizeFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeFlpMaster.TabIndex = 13065
        Me.Cmd_ResizeFlpMaster.UseVisualStyleBackColor = False
        '
        'Flp_Master
        '
        Me.Flp_Master.Controls.Add(Me.Tlp_DisplayId)
        Me.Flp_Master.Controls.Add(Me.Tlp_DatedSaletax)
        Me.Flp_Master.Controls.Add(Me.Tlp_Ref)
        Me.Flp_Master.Controls.Add(Me.Tlp_PartyCode)
        Me.Flp_Master.Controls.Add(Me.Tlp_PartyName)
        Me.Flp_Master.Controls.Add(Me.Tlp_RequiredQuality)
        Me.Flp_Master.Controls.Add(Me.Tlp_YarnBrand)
        Me.Flp_Master.Controls.Add(Me.Tlp_YarnCount)
        Me.Flp_Master.Controls.Add(Me.Tlp_YarnType)
        Me.Flp_Master.Controls.Add(Me.Tlp_YarnBags)
        Me.Flp_Master.Controls.Add(Me.Tlp_ConesInAbag)
        Me.Flp_Master.Controls.Add(Me.Tlp_BeamSpace)
        Me.Flp_Master.Controls.Add(Me.Tlp_BeamBrand)
        Me.Flp_Master.Controls.Add(Me.Tlp_BagsUseInWarping)
        Me.Flp_Master.Controls.Add(Me.Tlp_Ends)
        Me.Flp_Master.Controls.Add(Me.Tlp_ConeLength)
        Me.Flp_Master.Controls.Add(Me.Tlp_WarpingBeam)
        Me.Flp_Master.Controls.Add(Me.Tlp_WarpingLength)
        Me.Flp_Master.Controls.Add(Me.Tlp_RequiredSizedBeam)
        Me.Flp_Master.Controls.Add(Me.Tlp_RequiredLengthPerBeam)
        Me.Flp_Master.Controls.Add(Me.Tlp_YarnWeight)
        Me.Flp_Master.Controls.Add(Me.Tlp_Remarks)
        Me.Flp_Master.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Master.Location = New System.Drawing.Point(8, 68)
        Me.Flp_Master.Name = "Flp_Master"
        Me.Flp_Master.Size = New System.Drawing.Size(990, 400)
        Me.Flp_Master.TabIndex = 13066
        '
        'Tlp_DisplayId
        '
        Me.Tlp_DisplayId.AutoSize = True
        Me.Tlp_DisplayId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DisplayId.ColumnCount = 2
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DisplayId.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_DisplayId.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_DisplayId.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_DisplayId.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DisplayId.Name = "Tlp_DisplayId"
        Me.Tlp_DisplayId.RowCount = 1
        Me.Tlp_DisplayId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DisplayId.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_DisplayId.TabIndex = 0
        '
        'Tlp_DatedSaletax
        '
        Me.Tlp_DatedSaletax.AutoSize = True
        Me.Tlp_DatedSaletax.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DatedSaletax.ColumnCount = 2
        Me.Tlp_DatedSaletax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DatedSaletax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DatedSaletax.Controls.Add(Me.Dt_SizingOrder, 1, 0)
        Me.Tlp_DatedSaletax.Controls.Add(Me.Lbl_DtSaleTax, 0, 0)
        Me.Tlp_DatedSaletax.Location = New System.Drawing.Point(0, 26)
        Me.Tlp_DatedSaletax.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DatedSaletax.Name = "Tlp_DatedSaletax"
        Me.Tlp_DatedSaletax.RowCount = 1
        Me.Tlp_DatedSaletax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DatedSaletax.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_DatedSaletax.TabIndex = 1
        '
        'Tlp_Ref
        '
        Me.Tlp_Ref.AutoSize = True
        Me.Tlp_Ref.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Ref.ColumnCount = 2
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Ref.Controls.Add(Me.lbl_Ref, 0, 0)
        Me.Tlp_Ref.Controls.Add(Me.Txt_Ref, 1, 0)
        Me.Tlp_Ref.Location = New System.Drawing.Point(0, 52)
        Me.Tlp_Ref.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Ref.Name = "Tlp_Ref"
        Me.Tlp_Ref.RowCount = 1
        Me.Tlp_Ref.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Ref.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Ref.TabIndex = 2
        '
        'Tlp_PartyCode
        '
        Me.Tlp_PartyCode.AutoSize = True
        Me.Tlp_PartyCode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyCode.ColumnCount = 2
        Me.Tlp_PartyCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PartyCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyCode.Controls.Add(Me.Lbl_PartyCode, 0, 0)
        Me.Tlp_PartyCode.Controls.Add(Me.Txt_CustId, 1, 0)
        Me.Tlp_PartyCode.Location = New System.Drawing.Point(0, 78)
        Me.Tlp_PartyCode.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyCode.Name = "Tlp_PartyCode"
        Me.Tlp_PartyCode.RowCount = 1
        Me.Tlp_PartyCode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyCode.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PartyCode.TabIndex = 3
        '
        'Lbl_PartyCode
        '
        Me.Lbl_PartyCode.AutoSize = True
        Me.Lbl_PartyCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyCode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyCode.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyCode.Name = "Lbl_PartyCode"
        Me.Lbl_PartyCode.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_PartyCode.TabIndex = 5010
        Me.Lbl_PartyCode.Text = "Party #"
        '
        'Txt_CustId
        '
        Me.Txt_CustId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CustId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_CustId.Name = "Txt_CustId"
        Me.Txt_CustId.Size = New System.Drawing.Size(83, 20)
        Me.Txt_CustId.TabIndex = 4
        '
        'Tlp_PartyName
        '
        Me.Tlp_PartyName.AutoSize = True
        Me.Tlp_PartyName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyName.ColumnCount = 2
        Me.Tlp_PartyName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PartyName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyName.Controls.Add(Me.Txt_CustomerCellNo, 1, 2)
        Me.Tlp_PartyName.Controls.Add(Me.Txt_CustomerDetail, 1, 1)
        Me.Tlp_PartyName.Controls.Add(Me.Lbl_PartyName, 0, 0)
        Me.Tlp_PartyName.Controls.Add(Me.SlcMultiCombo_Customer, 1, 0)
        Me.Tlp_PartyName.Location = New System.Drawing.Point(0, 104)
        Me.Tlp_PartyName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyName.Name = "Tlp_PartyName"
        Me.Tlp_PartyName.RowCount = 3
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_PartyName.Size = New System.Drawing.Size(386, 78)
        Me.Tlp_PartyName.TabIndex = 4
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 5
        '
        'Tlp_RequiredQuality
        '
        Me.Tlp_RequiredQuality.AutoSize = True
        Me.Tlp_RequiredQuality.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RequiredQuality.ColumnCount = 2
        Me.Tlp_RequiredQuality.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RequiredQuality.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RequiredQuality.Controls.Add(Me.Lbl_RequiredQuality, 0, 0)
        Me.Tlp_RequiredQuality.Controls.Add(Me.Txt_RequiredQuality, 1, 0)
        Me.Tlp_RequiredQuality.Location = New System.Drawing.Point(0, 182)
        Me.Tlp_RequiredQuality.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RequiredQuality.Name = "Tlp_RequiredQuality"
        Me.Tlp_RequiredQuality.RowCount = 1
        Me.Tlp_RequiredQuality.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RequiredQuality.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_RequiredQuality.TabIndex = 5
        '
        'Tlp_YarnBrand
        '
        Me.Tlp_YarnBrand.AutoSize = True
        Me.Tlp_YarnBrand.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_YarnBrand.ColumnCount = 2
        Me.Tlp_YarnBrand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_YarnBrand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_YarnBrand.Controls.Add(Me.Lbl_YarnBrand, 0, 0)
        Me.Tlp_YarnBrand.Controls.Add(Me.SlcMultiCombo_YarnBrand, 1, 0)
        Me.Tlp_YarnBrand.Location = New System.Drawing.Point(0, 208)
        Me.Tlp_YarnBrand.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_YarnBrand.Name = "Tlp_YarnBrand"
        Me.Tlp_YarnBrand.RowCount = 1
        Me.Tlp_YarnBrand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_YarnBrand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_YarnBrand.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_YarnBrand.TabIndex = 6
        '
        'Lbl_YarnBrand
        '
        Me.Lbl_YarnBrand.AutoSize = True
        Me.Lbl_YarnBrand.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_YarnBrand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_YarnBrand.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_YarnBrand.Name = "Lbl_YarnBrand"
        Me.Lbl_YarnBrand.Size = New System.Drawing.Size(62, 15)
        Me.Lbl_YarnBrand.TabIndex = 5015
        Me.Lbl_YarnBrand.Text = "YarnBrand"
        '
        'SlcMultiCombo_YarnBrand
        '
        Me.SlcMultiCombo_YarnBrand.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_YarnBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_YarnBrand.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_YarnBrand.MyId = ""
        Me.SlcMultiCombo_YarnBrand.MyText = ""
        Me.SlcMultiCombo_YarnBrand.Name = "SlcMultiCombo_YarnBrand"
        Me.SlcMultiCombo_YarnBrand.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_YarnBrand.TabIndex = 19
        '
        'Tlp_YarnCount
        '
        Me.Tlp_YarnCount.AutoSize = True
        Me.Tlp_YarnCount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_YarnCount.ColumnCount = 2
        Me.Tlp_YarnCount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_YarnCount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_YarnCount.Controls.Add(Me.Lbl_YarnCount, 0, 0)
        Me.Tlp_YarnCount.Controls.Add(Me.SlcMultiCombo_YarnCount, 1, 0)
        Me.Tlp_YarnCount.Location = New System.Drawing.Point(0, 234)
        Me.Tlp_YarnCount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_YarnCount.Name = "Tlp_YarnCount"
        Me.Tlp_YarnCount.RowCount = 1
        Me.Tlp_YarnCount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_YarnCount.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_YarnCount.TabIndex = 7
        '
        'Lbl_YarnCount
        '
        Me.Lbl_YarnCount.AutoSize = True
        Me.Lbl_YarnCount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_YarnCount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_YarnCount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_YarnCount.Name = "Lbl_YarnCount"
        Me.Lbl_YarnCount.Size = New System.Drawing.Size(64, 15)
        Me.Lbl_YarnCount.TabIndex = 5015
        Me.Lbl_YarnCount.Text = "YarnCount"
        '
        'SlcMultiCombo_YarnCount
        '
        Me.SlcMultiCombo_YarnCount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_YarnCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_YarnCount.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_YarnCount.MyId = ""
        Me.SlcMultiCombo_YarnCount.MyText = ""
        Me.SlcMultiCombo_YarnCount.Name = "SlcMultiCombo_YarnCount"
        Me.SlcMultiCombo_YarnCount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_YarnCount.TabIndex = 19
        '
        'Tlp_YarnType
        '
        Me.Tlp_YarnType.AutoSize = True
        Me.Tlp_YarnType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_YarnType.ColumnCount = 2
        Me.Tlp_YarnType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_YarnType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_YarnType.Controls.Add(Me.Lbl_YarnType, 0, 0)
        Me.Tlp_YarnType.Controls.Add(Me.SlcMultiCombo_YarnType, 1, 0)
        Me.Tlp_YarnType.Location = New System.Drawing.Point(0, 260)
        Me.Tlp_YarnType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_YarnType.Name = "Tlp_YarnType"
        Me.Tlp_YarnType.RowCount = 1
        Me.Tlp_YarnType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_YarnType.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_YarnType.TabIndex = 8
        '
        'Lbl_YarnType
        '
        Me.Lbl_YarnType.AutoSize = True
        Me.Lbl_YarnType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_YarnType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_YarnType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_YarnType.Name = "Lbl_YarnType"
        Me.Lbl_YarnType.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_YarnType.TabIndex = 5015
        Me.Lbl_YarnType.Text = "YarnType"
        '
        'SlcMultiCombo_YarnType
        '
        Me.SlcMultiCombo_YarnType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_YarnType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_YarnType.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_YarnType.MyId = ""
        Me.SlcMultiCombo_YarnType.MyText = ""
        Me.SlcMultiCombo_YarnType.Name = "SlcMultiCombo_YarnType"
        Me.SlcMultiCombo_YarnType.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_YarnType.TabIndex = 19
        '
        'Tlp_YarnBags
        '
        Me.Tlp_YarnBags.AutoSize = True
        Me.Tlp_YarnBags.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_YarnBags.ColumnCount = 3
        Me.Tlp_YarnBags.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_YarnBags.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_YarnBags.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_YarnBags.Controls.Add(Me.Lbl_YarnBags, 0, 0)
        Me.Tlp_YarnBags.Controls.Add(Me.Cmb_YarnBags, 2, 0)
        Me.Tlp_YarnBags.Controls.Add(Me.Txt_YarnBags, 1, 0)
        Me.Tlp_YarnBags.Location = New System.Drawing.Point(0, 286)
        Me.Tlp_YarnBags.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_YarnBags.Name = "Tlp_YarnBags"
        Me.Tlp_YarnBags.RowCount = 1
        Me.Tlp_YarnBags.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_YarnBags.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_YarnBags.TabIndex = 9
        '
        'Txt_YarnBags
        '
        Me.Txt_YarnBags.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_YarnBags.Location = New System.Drawing.Point(104, 3)
        Me.Txt_YarnBags.MaxLength = 249
        Me.Txt_YarnBags.Name = "Txt_YarnBags"
        Me.Txt_YarnBags.Size = New System.Drawing.Size(194, 22)
        Me.Txt_YarnBags.TabIndex = 0
        '
        'Tlp_ConesInAbag
        '
        Me.Tlp_ConesInAbag.AutoSize = True
        Me.Tlp_ConesInAbag.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ConesInAbag.ColumnCount = 3
        Me.Tlp_ConesInAbag.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_ConesInAbag.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_ConesInAbag.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_ConesInAbag.Controls.Add(Me.lbl_ConesInAbag, 0, 0)
        Me.Tlp_ConesInAbag.Controls.Add(Me.Cmb_ConesInAbag, 2, 0)
        Me.Tlp_ConesInAbag.Controls.Add(Me.txt_ConesInAbag, 1, 0)
        Me.Tlp_ConesInAbag.Location = New System.Drawing.Point(0, 312)
        Me.Tlp_ConesInAbag.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ConesInAbag.Name = "Tlp_ConesInAbag"
        Me.Tlp_ConesInAbag.RowCount = 1
        Me.Tlp_ConesInAbag.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ConesInAbag.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_ConesInAbag.TabIndex = 10
        '
        'lbl_ConesInAbag
        '
        Me.lbl_ConesInAbag.AutoSize = True
        Me.lbl_ConesInAbag.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ConesInAbag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ConesInAbag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_ConesInAbag.Location = New System.Drawing.Point(3, 0)
        Me.lbl_ConesInAbag.Name = "lbl_ConesInAbag"
        Me.lbl_ConesInAbag.Size = New System.Drawing.Size(76, 13)
        Me.lbl_ConesInAbag.TabIndex = 173
        Me.lbl_ConesInAbag.Text = "ConesInAbag"
        '
        'Cmb_ConesInAbag
        '
        Me.Cmb_ConesInAbag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ConesInAbag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ConesInAbag.FormattingEnabled = True
        Me.Cmb_ConesInAbag.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_ConesInAbag.Name = "Cmb_ConesInAbag"
        Me.Cmb_ConesInAbag.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_ConesInAbag.TabIndex = 1
        '
        'txt_ConesInAbag
        '
        Me.txt_ConesInAbag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ConesInAbag.Location = New System.Drawing.Point(104, 3)
        Me.txt_ConesInAbag.MaxLength = 249
        Me.txt_ConesInAbag.Name = "txt_ConesInAbag"
        Me.txt_ConesInAbag.Size = New System.Drawing.Size(194, 22)
        Me.txt_ConesInAbag.TabIndex = 0
        '
        'Tlp_BeamSpace
        '
        Me.Tlp_BeamSpace.AutoSize = True
        Me.Tlp_BeamSpace.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BeamSpace.ColumnCount = 3
        Me.Tlp_BeamSpace.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_BeamSpace.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_BeamSpace.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_BeamSpace.Controls.Add(Me.Lbl_BeamSpace, 0, 0)
        Me.Tlp_BeamSpace.Controls.Add(Me.Cmb_BeamSpace, 2, 0)
        Me.Tlp_BeamSpace.Controls.Add(Me.Txt_BeamSpace, 1, 0)
        Me.Tlp_BeamSpace.Location = New System.Drawing.Point(0, 338)
        Me.Tlp_BeamSpace.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BeamSpace.Name = "Tlp_BeamSpace"
        Me.Tlp_BeamSpace.RowCount = 1
        Me.Tlp_BeamSpace.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_BeamSpace.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_BeamSpace.TabIndex = 11
        Me.Tlp_BeamSpace.TabStop = True
        '
        'Lbl_BeamSpace
        '
        Me.Lbl_BeamSpace.AutoSize = True
        Me.Lbl_BeamSpace.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_BeamSpace.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BeamSpace.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BeamSpace.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_BeamSpace.Name = "Lbl_BeamSpace"
        Me.Lbl_BeamSpace.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_BeamSpace.TabIndex = 173
        Me.Lbl_BeamSpace.Text = "BeamSpace"
        '
        'Cmb_BeamSpace
        '
        Me.Cmb_BeamSpace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BeamSpace.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BeamSpace.FormattingEnabled = True
        Me.Cmb_BeamSpace.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_BeamSpace.Name = "Cmb_BeamSpace"
        Me.Cmb_BeamSpace.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_BeamSpace.TabIndex = 1
        '
        'Txt_BeamSpace
        '
        Me.Txt_BeamSpace.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BeamSpace.Location = New System.Drawing.Point(104, 3)
        Me.Txt_BeamSpace.MaxLength = 249
        Me.Txt_BeamSpace.Name = "Txt_BeamSpace"
        Me.Txt_BeamSpace.Size = New System.Drawing.Size(194, 22)
        Me.Txt_BeamSpace.TabIndex = 0
        '
        'Tlp_BeamBrand
        '
        Me.Tlp_BeamBrand.AutoSize = True
        Me.Tlp_BeamBrand.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BeamBrand.ColumnCount = 2
        Me.Tlp_BeamBrand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_BeamBrand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_BeamBrand.Controls.Add(Me.Lbl_BeamBrand, 0, 0)
        Me.Tlp_BeamBrand.Controls.Add(Me.SlcMultiCombo_BeamBrand, 1, 0)
        Me.Tlp_BeamBrand.Location = New System.Drawing.Point(0, 364)
        Me.Tlp_BeamBrand.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BeamBrand.Name = "Tlp_BeamBrand"
        Me.Tlp_BeamBrand.RowCount = 1
        Me.Tlp_BeamBrand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_BeamBrand.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_BeamBrand.TabIndex = 12
        Me.Tlp_BeamBrand.TabStop = True
        '
        'Lbl_BeamBrand
        '
        Me.Lbl_BeamBrand.AutoSize = True
        Me.Lbl_BeamBrand.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BeamBrand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BeamBrand.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_BeamBrand.Name = "Lbl_BeamBrand"
        Me.Lbl_BeamBrand.Size = New System.Drawing.Size(68, 15)
        Me.Lbl_BeamBrand.TabIndex = 5015
        Me.Lbl_BeamBrand.Text = "BeamBrand"
        '
        'SlcMultiCombo_BeamBrand
        '
        Me.SlcMultiCombo_BeamBrand.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BeamBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BeamBrand.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_BeamBrand.MyId = ""
        Me.SlcMultiCombo_BeamBrand.MyText = ""
        Me.SlcMultiCombo_BeamBrand.Name = "SlcMultiCombo_BeamBrand"
        Me.SlcMultiCombo_BeamBrand.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_BeamBrand.TabIndex = 19
        '
        'Tlp_BagsUseInWarping
        '
        Me.Tlp_BagsUseInWarping.AutoSize = True
        Me.Tlp_BagsUseInWarping.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BagsUseInWarping.ColumnCount = 3
        Me.Tlp_BagsUseInWarping.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_BagsUseInWarping.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_BagsUseInWarping.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_BagsUseInWarping.Controls.Add(Me.Lbl_BagsUseInWarping, 0, 0)
        Me.Tlp_BagsUseInWarping.Controls.Add(Me.Cmb_BagsUseInWarping, 2, 0)
        Me.Tlp_BagsUseInWarping.Controls.Add(Me.Txt_BagsUseInWarping, 1, 0)
        Me.Tlp_BagsUseInWarping.Location = New System.Drawing.Point(386, 0)
        Me.Tlp_BagsUseInWarping.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BagsUseInWarping.Name = "Tlp_BagsUseInWarping"
        Me.Tlp_BagsUseInWarping.RowCount = 1
        Me.Tlp_BagsUseInWarping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_BagsUseInWarping.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_BagsUseInWarping.TabIndex = 13
        '
        'Lbl_BagsUseInWarping
        '
        Me.Lbl_BagsUseInWarping.AutoSize = True
        Me.Lbl_BagsUseInWarping.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_BagsUseInWarping.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BagsUseInWarping.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BagsUseInWarping.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_BagsUseInWarping.Name = "Lbl_BagsUseInWarping"
        Me.Lbl_BagsUseInWarping.Size = New System.Drawing.Size(92, 26)
        Me.Lbl_BagsUseInWarping.TabIndex = 173
        Me.Lbl_BagsUseInWarping.Text = "BagsUseInWarping"
        '
        'Cmb_BagsUseInWarping
        '
        Me.Cmb_BagsUseInWarping.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BagsUseInWarping.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BagsUseInWarping.FormattingEnabled = True
        Me.Cmb_BagsUseInWarping.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_BagsUseInWarping.Name = "Cmb_BagsUseInWarping"
        Me.Cmb_BagsUseInWarping.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_BagsUseInWarping.TabIndex = 1
        '
        'Txt_BagsUseInWarping
        '
        Me.Txt_BagsUseInWarping.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BagsUseInWarping.Location = New System.Drawing.Point(104, 3)
        Me.Txt_BagsUseInWarping.MaxLength = 249
        Me.Txt_BagsUseInWarping.Name = "Txt_BagsUseInWarping"
        Me.Txt_BagsUseInWarping.Size = New System.Drawing.Size(194, 22)
        Me.Txt_BagsUseInWarping.TabIndex = 0
        '
        'Tlp_Ends
        '
        Me.Tlp_Ends.AutoSize = True
        Me.Tlp_Ends.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Ends.ColumnCount = 2
        Me.Tlp_Ends.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Ends.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Ends.Controls.Add(Me.Lbl_Ends, 0, 0)
        Me.Tlp_Ends.Controls.Add(Me.Txt_Ends, 1, 0)
        Me.Tlp_Ends.Location = New System.Drawing.Point(386, 26)
        Me.Tlp_Ends.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Ends.Name = "Tlp_Ends"
        Me.Tlp_Ends.RowCount = 1
        Me.Tlp_Ends.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Ends.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Ends.TabIndex = 14
        '
        'Lbl_Ends
        '
        Me.Lbl_Ends.AutoSize = True
        Me.Lbl_Ends.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Ends.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Ends.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Ends.Name = "Lbl_Ends"
        Me.Lbl_Ends.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Ends.TabIndex = 175
        Me.Lbl_Ends.Text = "Ends"
        '
        'Txt_Ends
        '
        Me.Txt_Ends.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ends.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Ends.MaxLength = 249
        Me.Txt_Ends.Name = "Txt_Ends"
        Me.Txt_Ends.Size = New System.Drawing.Size(279, 22)
        Me.Txt_Ends.TabIndex = 13
        '
        'Tlp_ConeLength
        '
        Me.Tlp_ConeLength.AutoSize = True
        Me.Tlp_ConeLength.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ConeLength.ColumnCount = 3
        Me.Tlp_ConeLength.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_ConeLength.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_ConeLength.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_ConeLength.Controls.Add(Me.Lbl_ConeLength, 0, 0)
        Me.Tlp_ConeLength.Controls.Add(Me.Cmb_ConeLength, 2, 0)
        Me.Tlp_ConeLength.Controls.Add(Me.Txt_ConeLength, 1, 0)
        Me.Tlp_ConeLength.Location = New System.Drawing.Point(386, 52)
        Me.Tlp_ConeLength.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ConeLength.Name = "Tlp_ConeLength"
        Me.Tlp_ConeLength.RowCount = 1
        Me.Tlp_ConeLength.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ConeLength.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_ConeLength.TabIndex = 15
        '
        'Lbl_ConeLength
        '
        Me.Lbl_ConeLength.AutoSize = True
        Me.Lbl_ConeLength.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ConeLength.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ConeLength.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ConeLength.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ConeLength.Name = "Lbl_ConeLength"
        Me.Lbl_ConeLength.Size = New System.Drawing.Size(70, 13)
        Me.Lbl_ConeLength.TabIndex = 173
        Me.Lbl_ConeLength.Text = "ConeLength"
        '
        'Cmb_ConeLength
        '
        Me.Cmb_ConeLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ConeLength.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ConeLength.FormattingEnabled = True
        Me.Cmb_ConeLength.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_ConeLength.Name = "Cmb_ConeLength"
        Me.Cmb_ConeLength.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_ConeLength.TabIndex = 1
        '
        'Txt_ConeLength
        '
        Me.Txt_ConeLength.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConeLength.Location = New System.Drawing.Point(104, 3)
        Me.Txt_ConeLength.MaxLength = 249
        Me.Txt_ConeLength.Name = "Txt_ConeLength"
        Me.Txt_ConeLength.Size = New System.Drawing.Size(194, 22)
        Me.Txt_ConeLength.TabIndex = 0
        '
        'Tlp_WarpingBeam
        '
        Me.Tlp_WarpingBeam.AutoSize = True
        Me.Tlp_WarpingBeam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_WarpingBeam.ColumnCount = 3
        Me.Tlp_WarpingBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_WarpingBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_WarpingBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_WarpingBeam.Controls.Add(Me.Lbl_WarpingBeam, 0, 0)
        Me.Tlp_WarpingBeam.Controls.Add(Me.Cmb_WarpingBeam, 2, 0)
        Me.Tlp_WarpingBeam.Controls.Add(Me.Txt_WarpingBeam, 1, 0)
        Me.Tlp_WarpingBeam.Location = New System.Drawing.Point(386, 78)
        Me.Tlp_WarpingBeam.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_WarpingBeam.Name = "Tlp_WarpingBeam"
        Me.Tlp_WarpingBeam.RowCount = 1
        Me.Tlp_WarpingBeam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_WarpingBeam.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_WarpingBeam.TabIndex = 16
        '
        'Lbl_WarpingBeam
        '
        Me.Lbl_WarpingBeam.AutoSize = True
        Me.Lbl_WarpingBeam.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_WarpingBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_WarpingBeam.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WarpingBeam.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_WarpingBeam.Name = "Lbl_WarpingBeam"
        Me.Lbl_WarpingBeam.Size = New System.Drawing.Size(80, 13)
        Me.Lbl_WarpingBeam.TabIndex = 173
        Me.Lbl_WarpingBeam.Text = "WarpingBeam"
        '
        'Cmb_WarpingBeam
        '
        Me.Cmb_WarpingBeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_WarpingBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_WarpingBeam.FormattingEnabled = True
        Me.Cmb_WarpingBeam.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_WarpingBeam.Name = "Cmb_WarpingBeam"
        Me.Cmb_WarpingBeam.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_WarpingBeam.TabIndex = 1
        '
        'Txt_WarpingBeam
        '
        Me.Txt_WarpingBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WarpingBeam.Location = New System.Drawing.Point(104, 3)
        Me.Txt_WarpingBeam.MaxLength = 249
        Me.Txt_WarpingBeam.Name = "Txt_WarpingBeam"
        Me.Txt_WarpingBeam.Size = New System.Drawing.Size(194, 22)
        Me.Txt_WarpingBeam.TabIndex = 0
        '
        'Tlp_WarpingLength
        '
        Me.Tlp_WarpingLength.AutoSize = True
        Me.Tlp_WarpingLength.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_WarpingLength.ColumnCount = 3
        Me.Tlp_WarpingLength.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_WarpingLength.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_WarpingLength.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_WarpingLength.Controls.Add(Me.Lbl_WarpingLength, 0, 0)
        Me.Tlp_WarpingLength.Controls.Add(Me.Cmb_WarpingLength, 2, 0)
        Me.Tlp_WarpingLength.Controls.Add(Me.Txt_WarpingLength, 1, 0)
        Me.Tlp_WarpingLength.Location = New System.Drawing.Point(386, 104)
        Me.Tlp_WarpingLength.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_WarpingLength.Name = "Tlp_WarpingLength"
        Me.Tlp_WarpingLength.RowCount = 1
        Me.Tlp_WarpingLength.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_WarpingLength.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_WarpingLength.TabIndex = 17
        '
        'Lbl_WarpingLength
        '
        Me.Lbl_WarpingLength.AutoSize = True
        Me.Lbl_WarpingLength.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_WarpingLength.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_WarpingLength.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WarpingLength.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_WarpingLength.Name = "Lbl_WarpingLength"
        Me.Lbl_WarpingLength.Size = New System.Drawing.Size(88, 13)
        Me.Lbl_WarpingLength.TabIndex = 173
        Me.Lbl_WarpingLength.Text = "WarpingLength"
        '
        'Cmb_WarpingLength
        '
        Me.Cmb_WarpingLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_WarpingLength.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_WarpingLength.FormattingEnabled = True
        Me.Cmb_WarpingLength.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_WarpingLength.Name = "Cmb_WarpingLength"
        Me.Cmb_WarpingLength.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_WarpingLength.TabIndex = 1
        '
        'Txt_WarpingLength
        '
        Me.Txt_WarpingLength.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WarpingLength.Location = New System.Drawing.Point(104, 3)
        Me.Txt_WarpingLength.MaxLength = 249
        Me.Txt_WarpingLength.Name = "Txt_WarpingLength"
        Me.Txt_WarpingLength.Size = New System.Drawing.Size(194, 22)
        Me.Txt_WarpingLength.TabIndex = 0
        '
        'Tlp_RequiredSizedBeam
        '
        Me.Tlp_RequiredSizedBeam.AutoSize = True
        Me.Tlp_RequiredSizedBeam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RequiredSizedBeam.ColumnCount = 3
        Me.Tlp_RequiredSizedBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RequiredSizedBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_RequiredSizedBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_RequiredSizedBeam.Controls.Add(Me.Lbl_RequiredSizedBeam, 0, 0)
        Me.Tlp_RequiredSizedBeam.Controls.Add(Me.Cmb_RequiredSizedBeam, 2, 0)
        Me.Tlp_RequiredSizedBeam.Controls.Add(Me.Txt_RequiredSizedBeam, 1, 0)
        Me.Tlp_RequiredSizedBeam.Location = New System.Drawing.Point(386, 130)
        Me.Tlp_RequiredSizedBeam.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RequiredSizedBeam.Name = "Tlp_RequiredSizedBeam"
        Me.Tlp_RequiredSizedBeam.RowCount = 1
        Me.Tlp_RequiredSizedBeam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RequiredSizedBeam.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_RequiredSizedBeam.TabIndex = 18
        '
        'Lbl_RequiredSizedBeam
        '
        Me.Lbl_RequiredSizedBeam.AutoSize = True
        Me.Lbl_RequiredSizedBeam.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_RequiredSizedBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RequiredSizedBeam.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RequiredSizedBeam.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_RequiredSizedBeam.Name = "Lbl_RequiredSizedBeam"
        Me.Lbl_RequiredSizedBeam.Size = New System.Drawing.Size(94, 26)
        Me.Lbl_RequiredSizedBeam.TabIndex = 173
        Me.Lbl_RequiredSizedBeam.Text = "RequiredSizedBeam"
        '
        'Cmb_RequiredSizedBeam
        '
        Me.Cmb_RequiredSizedBeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_RequiredSizedBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_RequiredSizedBeam.FormattingEnabled = True
        Me.Cmb_RequiredSizedBeam.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_RequiredSizedBeam.Name = "Cmb_RequiredSizedBeam"
        Me.Cmb_RequiredSizedBeam.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_RequiredSizedBeam.TabIndex = 1
        '
        'Txt_RequiredSizedBeam
        '
        Me.Txt_RequiredSizedBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RequiredSizedBeam.Location = New System.Drawing.Point(104, 3)
        Me.Txt_RequiredSizedBeam.MaxLength = 249
        Me.Txt_RequiredSizedBeam.Name = "Txt_RequiredSizedBeam"
        Me.Txt_RequiredSizedBeam.Size = New System.Drawing.Size(194, 22)
        Me.Txt_RequiredSizedBeam.TabIndex = 0
        '
        'Tlp_RequiredLengthPerBeam
        '
        Me.Tlp_RequiredLengthPerBeam.AutoSize = True
        Me.Tlp_RequiredLengthPerBeam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RequiredLengthPerBeam.ColumnCount = 3
        Me.Tlp_RequiredLengthPerBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RequiredLengthPerBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_RequiredLengthPerBeam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_RequiredLengthPerBeam.Controls.Add(Me.Lbl_RequiredLengthPerBeam, 0, 0)
        Me.Tlp_RequiredLengthPerBeam.Controls.Add(Me.Cmb_RequiredLengthPerBeam, 2, 0)
        Me.Tlp_RequiredLengthPerBeam.Controls.Add(Me.Txt_RequiredLengthPerBeam, 1, 0)
        Me.Tlp_RequiredLengthPerBeam.Location = New System.Drawing.Point(386, 156)
        Me.Tlp_RequiredLengthPerBeam.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RequiredLengthPerBeam.Name = "Tlp_RequiredLengthPerBeam"
        Me.Tlp_RequiredLengthPerBeam.RowCount = 1
        Me.Tlp_RequiredLengthPerBeam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RequiredLengthPerBeam.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_RequiredLengthPerBeam.TabIndex = 19
        '
        'Lbl_RequiredLengthPerBeam
        '
        Me.Lbl_RequiredLengthPerBeam.AutoSize = True
        Me.Lbl_RequiredLengthPerBeam.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_RequiredLengthPerBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RequiredLengthPerBeam.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RequiredLengthPerBeam.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_RequiredLengthPerBeam.Name = "Lbl_RequiredLengthPerBeam"
        Me.Lbl_RequiredLengthPerBeam.Size = New System.Drawing.Size(90, 26)
        Me.Lbl_RequiredLengthPerBeam.TabIndex = 173
        Me.Lbl_RequiredLengthPerBeam.Text = "RequiredLengthPerBeam"
        '
        'Cmb_RequiredLengthPerBeam
        '
        Me.Cmb_RequiredLengthPerBeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_RequiredLengthPerBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_RequiredLengthPerBeam.FormattingEnabled = True
        Me.Cmb_RequiredLengthPerBeam.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_RequiredLengthPerBeam.Name = "Cmb_RequiredLengthPerBeam"
        Me.Cmb_RequiredLengthPerBeam.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_RequiredLengthPerBeam.TabIndex = 1
        '
        'Txt_RequiredLengthPerBeam
        '
        Me.Txt_RequiredLengthPerBeam.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RequiredLengthPerBeam.Location = New System.Drawing.Point(104, 3)
        Me.Txt_RequiredLengthPerBeam.MaxLength = 249
        Me.Txt_RequiredLengthPerBeam.Name = "Txt_RequiredLengthPerBeam"
        Me.Txt_RequiredLengthPerBeam.Size = New System.Drawing.Size(194, 22)
        Me.Txt_RequiredLengthPerBeam.TabIndex = 0
        '
        'Tlp_YarnWeight
        '
        Me.Tlp_YarnWeight.AutoSize = True
        Me.Tlp_YarnWeight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_YarnWeight.ColumnCount = 3
        Me.Tlp_YarnWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_YarnWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_YarnWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_YarnWeight.Controls.Add(Me.Lbl_YarnWeight, 0, 0)
        Me.Tlp_YarnWeight.Controls.Add(Me.Cmb_YarnWeight, 2, 0)
        Me.Tlp_YarnWeight.Controls.Add(Me.Txt_YarnWeight, 1, 0)
        Me.Tlp_YarnWeight.Location = New System.Drawing.Point(386, 182)
        Me.Tlp_YarnWeight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_YarnWeight.Name = "Tlp_YarnWeight"
        Me.Tlp_YarnWeight.RowCount = 1
        Me.Tlp_YarnWeight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_YarnWeight.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_YarnWeight.TabIndex = 20
        '
        'Lbl_YarnWeight
        '
        Me.Lbl_YarnWeight.AutoSize = True
        Me.Lbl_YarnWeight.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_YarnWeight.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_YarnWeight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_YarnWeight.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_YarnWeight.Name = "Lbl_YarnWeight"
        Me.Lbl_YarnWeight.Size = New System.Drawing.Size(67, 13)
        Me.Lbl_YarnWeight.TabIndex = 173
        Me.Lbl_YarnWeight.Text = "YarnWeight"
        '
        'Cmb_YarnWeight
        '
        Me.Cmb_YarnWeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_YarnWeight.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_YarnWeight.FormattingEnabled = True
        Me.Cmb_YarnWeight.Location = New System.Drawing.Point(304, 3)
        Me.Cmb_YarnWeight.Name = "Cmb_YarnWeight"
        Me.Cmb_YarnWeight.Size = New System.Drawing.Size(79, 21)
        Me.Cmb_YarnWeight.TabIndex = 1
        '
        'Txt_YarnWeight
        '
        Me.Txt_YarnWeight.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_YarnWeight.Location = New System.Drawing.Point(104, 3)
        Me.Txt_YarnWeight.MaxLength = 249
        Me.Txt_YarnWeight.Name = "Txt_YarnWeight"
        Me.Txt_YarnWeight.Size = New System.Drawing.Size(194, 22)
        Me.Txt_YarnWeight.TabIndex = 0
        '
        'Tlp_Remarks
        '
        Me.Tlp_Remarks.AutoSize = True
        Me.Tlp_Remarks.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Remarks.ColumnCount = 2
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Remarks.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.Tlp_Remarks.Controls.Add(Me.lbl_Remarks, 0, 0)
        Me.Tlp_Remarks.Location = New System.Drawing.Point(386, 208)
        Me.Tlp_Remarks.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Remarks.Name = "Tlp_Remarks"
        Me.Tlp_Remarks.RowCount = 1
        Me.Tlp_Remarks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.Tlp_Remarks.Size = New System.Drawing.Size(386, 54)
        Me.Tlp_Remarks.TabIndex = 21
        '
        'Cmd_MoveFlpMaster
        '
        Me.Cmd_MoveFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveFlpMaster.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveFlpMaster.Location = New System.Drawing.Point(9, 43)
        Me.Cmd_MoveFlpMaster.Name = "Cmd_MoveFlpMaster"
        Me.Cmd_MoveFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveFlpMaster.TabIndex = 13062
        Me.Cmd_MoveFlpMaster.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.Tb_Print, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(5, 3)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(286, 39)
        Me.Tb_Main.TabIndex = 0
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
        'Tab_Status
        '
        Me.Tab_Status.BackColor = System.Drawing.Color.White
        Me.Tab_Status.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Status.Name = "Tab_Status"
        Me.Tab_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Status.Size = New System.Drawing.Size(1234, 536)
        Me.Tab_Status.TabIndex = 1
        Me.Tab_Status.Text = "Status"
        '
        'Tab_List
        '
        Me.Tab_List.BackColor = System.Drawing.Color.White
        Me.Tab_List.Controls.Add(Me.Grd_Results)
        Me.Tab_List.Controls.Add(Me.PBar)
        Me.Tab_List.Controls.Add(Me.Flp_List)
        Me.Tab_List.Controls.Add(Me.tb_ResultActions)
        Me.Tab_List.Location = New System.Drawing.Point(4, 34)
        Me.Tab_List.Name = "Tab_List"
        Me.Tab_List.Size = New System.Drawing.Size(1234, 536)
        Me.Tab_List.TabIndex = 2
        Me.Tab_List.Text = "List"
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
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1218, 304)
        Me.Grd_Results.TabIndex = 1
        '
        'PBar
        '
        Me.PBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar.Location = New System.Drawing.Point(8, 227)
        Me.PBar.Name = "PBar"
        Me.PBar.Size = New System.Drawing.Size(1218, 22)
        Me.PBar.TabIndex = 234
        Me.PBar.Visible = False
        '
        'Flp_List
        '
        Me.Flp_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_List.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_List.Controls.Add(Me.Tlp_DateFindFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_VoucherIdFromTo)
        Me.Flp_List.Controls.Add(Me.Tlp_RefFind)
        Me.Flp_List.Controls.Add(Me.Tlp_CustomerFind)
        Me.Flp_List.Controls.Add(Me.Tlp_ItemFind)
        Me.Flp_List.Controls.Add(Me.Tlp_RemarksFind)
        Me.Flp_List.Controls.Add(Me.TableLayoutPanel10)
        Me.Flp_List.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_List.Location = New System.Drawing.Point(8, 6)
        Me.Flp_List.Name = "Flp_List"
        Me.Flp_List.Size = New System.Drawing.Size(1218, 187)
        Me.Flp_List.TabIndex = 0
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
        Me.Tlp_DateFindFromTo.Location = New System.Drawing.Point(0, 0)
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
        Me.Label19.Size = New System.Drawing.Size(23, 17)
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
        Me.Tlp_VoucherIdFromTo.Location = New System.Drawing.Point(0, 30)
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
        Me.Label21.Size = New System.Drawing.Size(35, 17)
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
        Me.Tlp_RefFind.Location = New System.Drawing.Point(0, 60)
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
        Me.Tlp_CustomerFind.Location = New System.Drawing.Point(0, 90)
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
        'Tlp_ItemFind
        '
        Me.Tlp_ItemFind.AutoSize = True
        Me.Tlp_ItemFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemFind.ColumnCount = 2
        Me.Tlp_ItemFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_ItemFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_ItemFind.Controls.Add(Me.SlcMultiCombo_ItemFind, 1, 0)
        Me.Tlp_ItemFind.Controls.Add(Me.Label16, 0, 0)
        Me.Tlp_ItemFind.Location = New System.Drawing.Point(0, 120)
        Me.Tlp_ItemFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ItemFind.Name = "Tlp_ItemFind"
        Me.Tlp_ItemFind.RowCount = 1
        Me.Tlp_ItemFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_ItemFind.TabIndex = 7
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
        Me.Tlp_RemarksFind.Location = New System.Drawing.Point(0, 150)
        Me.Tlp_RemarksFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RemarksFind.Name = "Tlp_RemarksFind"
        Me.Tlp_RemarksFind.RowCount = 1
        Me.Tlp_RemarksFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RemarksFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RemarksFind.TabIndex = 8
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
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Cmd_ShowResults, 1, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(386, 0)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(240, 36)
        Me.TableLayoutPanel10.TabIndex = 10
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
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_StatusTotalCount, Me.ToolStripLabel1, Me.Tb_StatusSelectedCount, Me.ToolStripLabel3, Me.ToolStripSeparator3, Me.ToolStripLabel5, Me.ToolStripLabel7, Me.ToolStripLabel8, Me.ToolStripLabel9})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 511)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1234, 25)
        Me.tb_ResultActions.TabIndex = 233
        Me.tb_ResultActions.Text = "ToolStrip2"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(13, 22)
        Me.ToolStripLabel5.Text = "0"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel7.Text = "of"
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(13, 22)
        Me.ToolStripLabel8.Text = "0"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripLabel9.Text = "Standing at: "
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1234, 536)
        Me.Tab_Setup.TabIndex = 3
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1228, 530)
        Me.Grd_Setup.TabIndex = 2
        '
        'Grd_PicsD
        '
        Me.Grd_PicsD.AllowUserToAddRows = False
        Me.Grd_PicsD.AllowUserToDeleteRows = False
        Me.Grd_PicsD.AllowUserToResizeColumns = False
        Me.Grd_PicsD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PicsD.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PicsD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_PicsD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_PicsD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PicsD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_PicsD.GridColor = System.Drawing.Color.White
        Me.Grd_PicsD.Location = New System.Drawing.Point(1111, 41)
        Me.Grd_PicsD.MultiSelect = False
        Me.Grd_PicsD.Name = "Grd_PicsD"
        Me.Grd_PicsD.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_PicsD.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_PicsD.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_PicsD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PicsD.ShowCellErrors = False
        Me.Grd_PicsD.ShowEditingIcon = False
        Me.Grd_PicsD.ShowRowErrors = False
        Me.Grd_PicsD.Size = New System.Drawing.Size(41, 39)
        Me.Grd_PicsD.TabIndex = 4
        Me.Grd_PicsD.TabStop = False
        Me.Grd_PicsD.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(66, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 20)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1242, 34)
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 5015
        Me.Label1.Text = "YarnBrand"
        '
        'SlcMultiCombo1
        '
        Me.SlcMultiCombo1.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo1.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo1.MyId = ""
        Me.SlcMultiCombo1.MyText = ""
        Me.SlcMultiCombo1.Name = "SlcMultiCombo1"
        Me.SlcMultiCombo1.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo1.TabIndex = 19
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
        'Frm_SizingOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1242, 652)
        Me.Controls.Add(Me.Grd_PicsD)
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
        Me.Name = "Frm_SizingOrder"
        Me.Text = "t"
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.Flp_Master.ResumeLayout(False)
        Me.Flp_Master.PerformLayout()
        Me.Tlp_DisplayId.ResumeLayout(False)
        Me.Tlp_DisplayId.PerformLayout()
        Me.Tlp_DatedSaletax.ResumeLayout(False)
        Me.Tlp_DatedSaletax.PerformLayout()
        Me.Tlp_Ref.ResumeLayout(False)
        Me.Tlp_Ref.PerformLayout()
        Me.Tlp_PartyCode.ResumeLayout(False)
        Me.Tlp_PartyCode.PerformLayout()
        Me.Tlp_PartyName.ResumeLayout(False)
        Me.Tlp_PartyName.PerformLayout()
        Me.Tlp_RequiredQuality.ResumeLayout(False)
        Me.Tlp_RequiredQuality.PerformLayout()
        Me.Tlp_YarnBrand.ResumeLayout(False)
        Me.Tlp_YarnBrand.PerformLayout()
        Me.Tlp_YarnCount.ResumeLayout(False)
        Me.Tlp_YarnCount.PerformLayout()
        Me.Tlp_YarnType.ResumeLayout(False)
        Me.Tlp_YarnType.PerformLayout()
        Me.Tlp_YarnBags.ResumeLayout(False)
        Me.Tlp_YarnBags.PerformLayout()
        Me.Tlp_ConesInAbag.ResumeLayout(False)
        Me.Tlp_ConesInAbag.PerformLayout()
        Me.Tlp_BeamSpace.ResumeLayout(False)
        Me.Tlp_BeamSpace.PerformLayout()
        Me.Tlp_BeamBrand.ResumeLayout(False)
        Me.Tlp_BeamBrand.PerformLayout()
        Me.Tlp_BagsUseInWarping.ResumeLayout(False)
        Me.Tlp_BagsUseInWarping.PerformLayout()
        Me.Tlp_Ends.ResumeLayout(False)
        Me.Tlp_Ends.PerformLayout()
        Me.Tlp_ConeLength.ResumeLayout(False)
        Me.Tlp_ConeLength.PerformLayout()
        Me.Tlp_WarpingBeam.ResumeLayout(False)
        Me.Tlp_WarpingBeam.PerformLayout()
        Me.Tlp_WarpingLength.ResumeLayout(False)
        Me.Tlp_WarpingLength.PerformLayout()
        Me.Tlp_RequiredSizedBeam.ResumeLayout(False)
        Me.Tlp_RequiredSizedBeam.PerformLayout()
        Me.Tlp_RequiredLengthPerBeam.ResumeLayout(False)
        Me.Tlp_RequiredLengthPerBeam.PerformLayout()
        Me.Tlp_YarnWeight.ResumeLayout(False)
        Me.Tlp_YarnWeight.PerformLayout()
        Me.Tlp_Remarks.ResumeLayout(False)
        Me.Tlp_Remarks.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tab_List.ResumeLayout(False)
        Me.Tab_List.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Flp_List.ResumeLayout(False)
        Me.Flp_List.PerformLayout()
        Me.Tlp_DateFindFromTo.ResumeLayout(False)
        Me.Tlp_DateFindFromTo.PerformLayout()
        Me.Tlp_VoucherIdFromTo.ResumeLayout(False)
        Me.Tlp_VoucherIdFromTo.PerformLayout()
        Me.Tlp_RefFind.ResumeLayout(False)
        Me.Tlp_RefFind.PerformLayout()
        Me.Tlp_CustomerFind.ResumeLayout(False)
        Me.Tlp_CustomerFind.PerformLayout()
        Me.Tlp_ItemFind.ResumeLayout(False)
        Me.Tlp_ItemFind.PerformLayout()
        Me.Tlp_RemarksFind.ResumeLayout(False)
        Me.Tlp_RemarksFind.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_PicsD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
