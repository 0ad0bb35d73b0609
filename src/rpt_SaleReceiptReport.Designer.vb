<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt_SaleReceiptReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_SaleReceiptReport))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_General = New System.Windows.Forms.Button()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Dt_ToIssue = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Dt_FromIssue = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ForwardToAnotherAccountFind = New slcMultiCombo.slcMultiCombo()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Dt_ToChq = New System.Windows.Forms.DateTimePicker()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Dt_FromChq = New System.Windows.Forms.DateTimePicker()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_ChqStatusFind = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_ChqDetailFind = New System.Windows.Forms.TextBox()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SlcMultiCombo_ZoneFind = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_ZoneFind = New System.Windows.Forms.Label()
        Me.Tlp_Job = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_SubJob = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Job = New System.Windows.Forms.Label()
        Me.Lbl_SubJob = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Job = New slcMultiCombo.slcMultiCombo()
        Me.Txt_JobDetails = New System.Windows.Forms.Label()
        Me.Panel_ChqClearanceStatus = New System.Windows.Forms.Panel()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Cmd_Party = New System.Windows.Forms.Button()
        Me.Cmd_Job = New System.Windows.Forms.Button()
        Me.Cmd_SubJob = New System.Windows.Forms.Button()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Tlp_Job.SuspendLayout()
        Me.Panel_ChqClearanceStatus.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        'Cmd_General
        Me.Cmd_General.AutoSize = True
        Me.Cmd_General.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_General.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_General.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_General.ForeColor = System.Drawing.Color.White
        Me.Cmd_General.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_General.Name = "Cmd_General"
        Me.Cmd_General.Size = New System.Drawing.Size(89, 29)
        Me.Cmd_General.TabIndex = 7
        Me.Cmd_General.Text = "&General"
        Me.Cmd_General.UseVisualStyleBackColor = False
        'Cmb_FiscalYear
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(123, 60)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(185, 21)
        Me.Cmb_FiscalYear.TabIndex = 0
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(32, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Fiscal Year"
        'Cmb_Companies
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(384, 60)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(185, 21)
        Me.Cmb_Companies.TabIndex = 1
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(319, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Companies"
        'Cmb_LetterHeadFind
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(94, 3)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(185, 21)
        Me.Cmb_LetterHeadFind.TabIndex = 2
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 195
        Me.Label11.Text = "Head"
        'Dt_ToIssue
        Me.Dt_ToIssue.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ToIssue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ToIssue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ToIssue.Location = New System.Drawing.Point(617, 28)
        Me.Dt_ToIssue.Name = "Dt_ToIssue"
        Me.Dt_ToIssue.ShowCheckBox = True
        Me.Dt_ToIssue.Size = New System.Drawing.Size(121, 22)
        Me.Dt_ToIssue.TabIndex = 6
        Me.Dt_ToIssue.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(590, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 229
        Me.Label16.Text = "and"
        'Dt_FromIssue
        Me.Dt_FromIssue.CustomFormat = "MMM dd, yyyy"
        Me.Dt_FromIssue.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_FromIssue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_FromIssue.Location = New System.Drawing.Point(464, 28)
        Me.Dt_FromIssue.Name = "Dt_FromIssue"
        Me.Dt_FromIssue.ShowCheckBox = True
        Me.Dt_FromIssue.Size = New System.Drawing.Size(120, 22)
        Me.Dt_FromIssue.TabIndex = 5
        Me.Dt_FromIssue.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(375, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 228
        Me.Label18.Text = "Forwarded B/w"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(6, 32)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 13)
        Me.Label32.TabIndex = 227
        Me.Label32.Text = "Forwarded to"
        'SlcMultiCombo_ForwardToAnotherAccountFind
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Location = New System.Drawing.Point(97, 28)
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.MyId = ""
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.MyText = ""
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Name = "SlcMultiCombo_ForwardToAnotherAccountFind"
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.TabIndex = 1
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(3, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 215
        Me.Label22.Text = "From #"
        'Dt_ToChq
        Me.Dt_ToChq.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ToChq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ToChq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ToChq.Location = New System.Drawing.Point(617, 3)
        Me.Dt_ToChq.Name = "Dt_ToChq"
        Me.Dt_ToChq.ShowCheckBox = True
        Me.Dt_ToChq.Size = New System.Drawing.Size(121, 22)
        Me.Dt_ToChq.TabIndex = 4
        Me.Dt_ToChq.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        'Txt_VoucherIdFrom
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(94, 29)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(58, 22)
        Me.Txt_VoucherIdFrom.TabIndex = 0
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(590, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 223
        Me.Label1.Text = "and"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(160, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 13)
        Me.Label21.TabIndex = 216
        Me.Label21.Text = "To #"
        'Dt_FromChq
        Me.Dt_FromChq.CustomFormat = "MMM dd, yyyy"
        Me.Dt_FromChq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_FromChq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_FromChq.Location = New System.Drawing.Point(464, 3)
        Me.Dt_FromChq.Name = "Dt_FromChq"
        Me.Dt_FromChq.ShowCheckBox = True
        Me.Dt_FromChq.Size = New System.Drawing.Size(120, 22)
        Me.Dt_FromChq.TabIndex = 3
        Me.Dt_FromChq.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        'Txt_VoucherIdTo
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(192, 29)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(58, 22)
        Me.Txt_VoucherIdTo.TabIndex = 1
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(380, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 13)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "Chq. Date B/w"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(405, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 217
        Me.Label20.Text = "Date B/w"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(6, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 221
        Me.Label10.Text = "Chq. Status"
        'Dt_From
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(461, 56)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(120, 22)
        Me.Dt_From.TabIndex = 4
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        'Cmb_ChqStatusFind
        Me.Cmb_ChqStatusFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ChqStatusFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChqStatusFind.FormattingEnabled = True
        Me.Cmb_ChqStatusFind.Location = New System.Drawing.Point(97, 54)
        Me.Cmb_ChqStatusFind.Name = "Cmb_ChqStatusFind"
        Me.Cmb_ChqStatusFind.Size = New System.Drawing.Size(182, 21)
        Me.Cmb_ChqStatusFind.TabIndex = 2
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(587, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 218
        Me.Label19.Text = "and"
        'Txt_ChqDetailFind
        Me.Txt_ChqDetailFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChqDetailFind.Location = New System.Drawing.Point(97, 4)
        Me.Txt_ChqDetailFind.Name = "Txt_ChqDetailFind"
        Me.Txt_ChqDetailFind.Size = New System.Drawing.Size(277, 22)
        Me.Txt_ChqDetailFind.TabIndex = 0
        'Dt_To
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(614, 56)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 22)
        Me.Dt_To.TabIndex = 5
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(6, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 220
        Me.Label3.Text = "Chq Detail"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(3, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 219
        Me.Label17.Text = "Party Name"
        'SlcMultiCombo_Customer
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(94, 56)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 3
        'Lbl_FormCaption
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1150, 34)
        Me.Lbl_FormCaption.TabIndex = 13062
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Cmd_ShowMenu
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(2, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13065
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        'Tb_Main
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close, Me.Tb_Setup})
        Me.Tb_Main.Location = New System.Drawing.Point(1028, -1)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(122, 39)
        Me.Tb_Main.TabIndex = 13066
        Me.Tb_Main.Text = "ToolStrip1"
        'tb_Close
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
        'Tb_Setup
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
        'Panel_Main
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel2)
        Me.Panel_Main.Location = New System.Drawing.Point(0, 137)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1146, 468)
        Me.Panel_Main.TabIndex = 13067
        'FlowLayoutPanel2
        Me.FlowLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Job)
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel_ChqClearanceStatus)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(12, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(1131, 462)
        Me.FlowLayoutPanel2.TabIndex = 246
        'Panel1
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Panel1.Controls.Add(Me.SlcMultiCombo_ZoneFind)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Lbl_ZoneFind)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Panel1.Controls.Add(Me.Dt_From)
        Me.Panel1.Controls.Add(Me.Cmb_LetterHeadFind)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.SlcMultiCombo_Customer)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Dt_To)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(807, 108)
        Me.Panel1.TabIndex = 245
        'SlcMultiCombo_ZoneFind
        Me.SlcMultiCombo_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ZoneFind.Location = New System.Drawing.Point(355, 29)
        Me.SlcMultiCombo_ZoneFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ZoneFind.MyId = ""
        Me.SlcMultiCombo_ZoneFind.MyText = ""
        Me.SlcMultiCombo_ZoneFind.Name = "SlcMultiCombo_ZoneFind"
        Me.SlcMultiCombo_ZoneFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ZoneFind.TabIndex = 2
        'Lbl_ZoneFind
        Me.Lbl_ZoneFind.AutoSize = True
        Me.Lbl_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Lbl_ZoneFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ZoneFind.Location = New System.Drawing.Point(300, 31)
        Me.Lbl_ZoneFind.Name = "Lbl_ZoneFind"
        Me.Lbl_ZoneFind.Size = New System.Drawing.Size(34, 15)
        Me.Lbl_ZoneFind.TabIndex = 238
        Me.Lbl_ZoneFind.Text = "Zone"
        'Tlp_Job
        Me.Tlp_Job.AutoSize = True
        Me.Tlp_Job.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Job.ColumnCount = 4
        Me.Tlp_Job.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.Tlp_Job.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Job.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.Tlp_Job.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 322.0!))
        Me.Tlp_Job.Controls.Add(Me.SlcMultiCombo_SubJob, 3, 0)
        Me.Tlp_Job.Controls.Add(Me.Lbl_Job, 0, 0)
        Me.Tlp_Job.Controls.Add(Me.Lbl_SubJob, 2, 0)
        Me.Tlp_Job.Controls.Add(Me.SlcMultiCombo_Job, 1, 0)
        Me.Tlp_Job.Controls.Add(Me.Txt_JobDetails, 1, 1)
        Me.Tlp_Job.Location = New System.Drawing.Point(3, 117)
        Me.Tlp_Job.Name = "Tlp_Job"
        Me.Tlp_Job.RowCount = 3
        Me.Tlp_Job.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Job.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Job.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Job.Size = New System.Drawing.Size(776, 63)
        Me.Tlp_Job.TabIndex = 244
        'SlcMultiCombo_SubJob
        Me.SlcMultiCombo_SubJob.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_SubJob.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_SubJob.Location = New System.Drawing.Point(457, 3)
        Me.SlcMultiCombo_SubJob.MyId = ""
        Me.SlcMultiCombo_SubJob.MyText = ""
        Me.SlcMultiCombo_SubJob.Name = "SlcMultiCombo_SubJob"
        Me.SlcMultiCombo_SubJob.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_SubJob.TabIndex = 241
        'Lbl_Job
        Me.Lbl_Job.AutoSize = True
        Me.Lbl_Job.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Job.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Job.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Job.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Job.Name = "Lbl_Job"
        Me.Lbl_Job.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_Job.TabIndex = 240
        Me.Lbl_Job.Text = "Job"
        'Lbl_SubJob
        Me.Lbl_SubJob.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SubJob.AutoSize = True
        Me.Lbl_SubJob.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SubJob.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubJob.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SubJob.Location = New System.Drawing.Point(402, 0)
        Me.Lbl_SubJob.Name = "Lbl_SubJob"
        Me.Lbl_SubJob.Size = New System.Drawing.Size(49, 13)
        Me.Lbl_SubJob.TabIndex = 242
        Me.Lbl_SubJob.Text = "Sub-Job"
        Me.Lbl_SubJob.TextAlign = System.Drawing.ContentAlignment.TopRight
        'SlcMultiCombo_Job
        Me.SlcMultiCombo_Job.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Job.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Job.Location = New System.Drawing.Point(91, 3)
        Me.SlcMultiCombo_Job.MyId = ""
        Me.SlcMultiCombo_Job.MyText = ""
        Me.SlcMultiCombo_Job.Name = "SlcMultiCombo_Job"
        Me.SlcMultiCombo_Job.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Job.TabIndex = 239
        'Txt_JobDetails
        Me.Txt_JobDetails.AutoSize = True
        Me.Txt_JobDetails.BackColor = System.Drawing.Color.White
        Me.Txt_JobDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_JobDetails.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobDetails.Location = New System.Drawing.Point(91, 30)
        Me.Txt_JobDetails.Name = "Txt_JobDetails"
        Me.Txt_JobDetails.Size = New System.Drawing.Size(294, 13)
        Me.Txt_JobDetails.TabIndex = 243
        Me.Txt_JobDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel_ChqClearanceStatus
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Dt_ToChq)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Dt_FromChq)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label12)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label1)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label10)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Dt_ToIssue)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Cmb_ChqStatusFind)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.SlcMultiCombo_ForwardToAnotherAccountFind)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label16)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label32)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label3)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Txt_ChqDetailFind)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Dt_FromIssue)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label18)
        Me.Panel_ChqClearanceStatus.Location = New System.Drawing.Point(3, 186)
        Me.Panel_ChqClearanceStatus.Name = "Panel_ChqClearanceStatus"
        Me.Panel_ChqClearanceStatus.Size = New System.Drawing.Size(741, 86)
        Me.Panel_ChqClearanceStatus.TabIndex = 6
        'Panel_Setup
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(723, 48)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13069
        Me.Panel_Setup.Visible = False
        'Grd_Setup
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
        'FlowLayoutPanel1
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_General)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Party)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Job)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_SubJob)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(5, 94)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(770, 37)
        Me.FlowLayoutPanel1.TabIndex = 13070
        'Cmd_Party
        Me.Cmd_Party.AutoSize = True
        Me.Cmd_Party.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Party.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Party.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Party.ForeColor = System.Drawing.Color.White
        Me.Cmd_Party.Location = New System.Drawing.Point(98, 3)
        Me.Cmd_Party.Name = "Cmd_Party"
        Me.Cmd_Party.Size = New System.Drawing.Size(89, 29)
        Me.Cmd_Party.TabIndex = 8
        Me.Cmd_Party.Text = "&Party wise"
        Me.Cmd_Party.UseVisualStyleBackColor = False
        'Cmd_Job
        Me.Cmd_Job.AutoSize = True
        Me.Cmd_Job.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Job.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Job.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Job.ForeColor = System.Drawing.Color.White
        Me.Cmd_Job.Location = New System.Drawing.Point(193, 3)
        Me.Cmd_Job.Name = "Cmd_Job"
        Me.Cmd_Job.Size = New System.Drawing.Size(89, 29)
        Me.Cmd_Job.TabIndex = 9
        Me.Cmd_Job.Text = "&Job wise"
        Me.Cmd_Job.UseVisualStyleBackColor = False
        'Cmd_SubJob
        Me.Cmd_SubJob.AutoSize = True
        Me.Cmd_SubJob.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SubJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SubJob.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SubJob.ForeColor = System.Drawing.Color.White
        Me.Cmd_SubJob.Location = New System.Drawing.Point(288, 3)
        Me.Cmd_SubJob.Name = "Cmd_SubJob"
        Me.Cmd_SubJob.Size = New System.Drawing.Size(89, 29)
        Me.Cmd_SubJob.TabIndex = 10
        Me.Cmd_SubJob.Text = "&Sub-Job wise"
        Me.Cmd_SubJob.UseVisualStyleBackColor = False
        'rpt_SaleReceiptReport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1150, 610)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_SaleReceiptReport"
        Me.Text = "Sale Receipt Reports"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tlp_Job.ResumeLayout(False)
        Me.Tlp_Job.PerformLayout()
        Me.Panel_ChqClearanceStatus.ResumeLayout(False)
        Me.Panel_ChqClearanceStatus.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_General As System.Windows.Forms.Button
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHeadFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Dt_ToIssue As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Dt_FromIssue As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ForwardToAnotherAccountFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Dt_ToChq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txt_VoucherIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Dt_FromChq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txt_VoucherIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmb_ChqStatusFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_ChqDetailFind As System.Windows.Forms.TextBox
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Customer As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_ChqClearanceStatus As System.Windows.Forms.Panel
    Friend WithEvents SlcMultiCombo_ZoneFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_ZoneFind As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Cmd_Party As System.Windows.Forms.Button
    Friend WithEvents Cmd_Job As System.Windows.Forms.Button
    Friend WithEvents SlcMultiCombo_Job As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Job As System.Windows.Forms.Label
    Friend WithEvents Cmd_SubJob As System.Windows.Forms.Button
    Friend WithEvents SlcMultiCombo_SubJob As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_SubJob As System.Windows.Forms.Label
    Friend WithEvents Tlp_Job As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_JobDetails As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
End Class
