<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ConfigDataAddEdit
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
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Txt_Text = New System.Windows.Forms.TextBox()
        Me.Lbl_FieldName = New System.Windows.Forms.Label()
        Me.Cmb_NUM01 = New System.Windows.Forms.ComboBox()
        Me.Cmb_WinFormName = New System.Windows.Forms.ComboBox()
        Me.Cmb_WebFormName = New System.Windows.Forms.ComboBox()
        Me.Dt_DateTime = New System.Windows.Forms.DateTimePicker()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Txt_Find = New System.Windows.Forms.TextBox()
        Me.Tvw_CSV_VT = New System.Windows.Forms.TreeView()
        Me.Tvw_CSV_CT = New System.Windows.Forms.TreeView()
        Me.Cmb_NumRecent = New System.Windows.Forms.ComboBox()
        Me.Cmb_CoaType = New System.Windows.Forms.ComboBox()
        Me.Cmb_Letterhead = New System.Windows.Forms.ComboBox()
        Me.Cmb_Unit = New System.Windows.Forms.ComboBox()
        Me.Tvw_VT = New System.Windows.Forms.TreeView()
        Me.Tvw_CT = New System.Windows.Forms.TreeView()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Tvw_Coa = New System.Windows.Forms.TreeView()
        Me.Tvw_Cust = New System.Windows.Forms.TreeView()
        Me.Tvw_Item = New System.Windows.Forms.TreeView()
        Me.Tvw_CSV_Coa = New System.Windows.Forms.TreeView()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.DimGray
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(539, 484)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 28)
        Me.Cmd_Cancel.TabIndex = 16
        Me.Cmd_Cancel.Text = "Cance&l"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DarkOrange
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(458, 484)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 28)
        Me.Cmd_Ok.TabIndex = 15
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Txt_Text
        '
        Me.Txt_Text.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Text.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Text.Location = New System.Drawing.Point(3, 34)
        Me.Txt_Text.Multiline = True
        Me.Txt_Text.Name = "Txt_Text"
        Me.Txt_Text.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Text.Size = New System.Drawing.Size(301, 82)
        Me.Txt_Text.TabIndex = 17
        Me.Txt_Text.Visible = False
        '
        'Lbl_FieldName
        '
        Me.Lbl_FieldName.AutoSize = True
        Me.Lbl_FieldName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FieldName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FieldName.Location = New System.Drawing.Point(12, 11)
        Me.Lbl_FieldName.Name = "Lbl_FieldName"
        Me.Lbl_FieldName.Size = New System.Drawing.Size(70, 17)
        Me.Lbl_FieldName.TabIndex = 16
        Me.Lbl_FieldName.Tag = ""
        Me.Lbl_FieldName.Text = "FieldName"
        '
        'Cmb_NUM01
        '
        Me.Cmb_NUM01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_NUM01.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_NUM01.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_NUM01.FormattingEnabled = True
        Me.Cmb_NUM01.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_NUM01.Location = New System.Drawing.Point(3, 122)
        Me.Cmb_NUM01.Name = "Cmb_NUM01"
        Me.Cmb_NUM01.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_NUM01.TabIndex = 18
        Me.Cmb_NUM01.Visible = False
        '
        'Cmb_WinFormName
        '
        Me.Cmb_WinFormName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_WinFormName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_WinFormName.FormattingEnabled = True
        Me.Cmb_WinFormName.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_WinFormName.Location = New System.Drawing.Point(3, 153)
        Me.Cmb_WinFormName.Name = "Cmb_WinFormName"
        Me.Cmb_WinFormName.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_WinFormName.TabIndex = 19
        Me.Cmb_WinFormName.Visible = False
        '
        'Cmb_WebFormName
        '
        Me.Cmb_WebFormName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_WebFormName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_WebFormName.FormattingEnabled = True
        Me.Cmb_WebFormName.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_WebFormName.Location = New System.Drawing.Point(3, 184)
        Me.Cmb_WebFormName.Name = "Cmb_WebFormName"
        Me.Cmb_WebFormName.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_WebFormName.TabIndex = 20
        Me.Cmb_WebFormName.Visible = False
        '
        'Dt_DateTime
        '
        Me.Dt_DateTime.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_DateTime.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Dt_DateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_DateTime.Location = New System.Drawing.Point(3, 215)
        Me.Dt_DateTime.Name = "Dt_DateTime"
        Me.Dt_DateTime.Size = New System.Drawing.Size(301, 25)
        Me.Dt_DateTime.TabIndex = 21
        Me.Dt_DateTime.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        Me.Dt_DateTime.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Txt_Find)
        Me.FlowLayoutPanel1.Controls.Add(Me.Txt_Text)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_NUM01)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_WinFormName)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_WebFormName)
        Me.FlowLayoutPanel1.Controls.Add(Me.Dt_DateTime)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_CSV_VT)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_CSV_CT)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_NumRecent)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_CoaType)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_Letterhead)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_Unit)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_VT)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_CT)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_Company)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmb_FiscalYear)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_Coa)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_Cust)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_Item)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tvw_CSV_Coa)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(5, 34)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(615, 444)
        Me.FlowLayoutPanel1.TabIndex = 13098
        '
        'Txt_Find
        '
        Me.Txt_Find.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Find.Location = New System.Drawing.Point(3, 3)
        Me.Txt_Find.Name = "Txt_Find"
        Me.Txt_Find.Size = New System.Drawing.Size(301, 25)
        Me.Txt_Find.TabIndex = 13113
        Me.Txt_Find.Visible = False
        '
        'Tvw_CSV_VT
        '
        Me.Tvw_CSV_VT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_CSV_VT.CheckBoxes = True
        Me.Tvw_CSV_VT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_CSV_VT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_CSV_VT.Location = New System.Drawing.Point(3, 246)
        Me.Tvw_CSV_VT.Name = "Tvw_CSV_VT"
        Me.Tvw_CSV_VT.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_CSV_VT.TabIndex = 13099
        Me.Tvw_CSV_VT.Visible = False
        '
        'Tvw_CSV_CT
        '
        Me.Tvw_CSV_CT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_CSV_CT.CheckBoxes = True
        Me.Tvw_CSV_CT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_CSV_CT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_CSV_CT.Location = New System.Drawing.Point(3, 290)
        Me.Tvw_CSV_CT.Name = "Tvw_CSV_CT"
        Me.Tvw_CSV_CT.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_CSV_CT.TabIndex = 13100
        Me.Tvw_CSV_CT.Visible = False
        '
        'Cmb_NumRecent
        '
        Me.Cmb_NumRecent.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_NumRecent.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_NumRecent.FormattingEnabled = True
        Me.Cmb_NumRecent.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_NumRecent.Location = New System.Drawing.Point(3, 334)
        Me.Cmb_NumRecent.Name = "Cmb_NumRecent"
        Me.Cmb_NumRecent.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_NumRecent.TabIndex = 13101
        Me.Cmb_NumRecent.Visible = False
        '
        'Cmb_CoaType
        '
        Me.Cmb_CoaType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CoaType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CoaType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_CoaType.FormattingEnabled = True
        Me.Cmb_CoaType.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_CoaType.Location = New System.Drawing.Point(3, 365)
        Me.Cmb_CoaType.Name = "Cmb_CoaType"
        Me.Cmb_CoaType.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_CoaType.TabIndex = 13102
        Me.Cmb_CoaType.Visible = False
        '
        'Cmb_Letterhead
        '
        Me.Cmb_Letterhead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Letterhead.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Letterhead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Letterhead.FormattingEnabled = True
        Me.Cmb_Letterhead.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Letterhead.Location = New System.Drawing.Point(3, 396)
        Me.Cmb_Letterhead.Name = "Cmb_Letterhead"
        Me.Cmb_Letterhead.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_Letterhead.TabIndex = 13103
        Me.Cmb_Letterhead.Visible = False
        '
        'Cmb_Unit
        '
        Me.Cmb_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Unit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Unit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Unit.FormattingEnabled = True
        Me.Cmb_Unit.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Unit.Location = New System.Drawing.Point(310, 3)
        Me.Cmb_Unit.Name = "Cmb_Unit"
        Me.Cmb_Unit.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_Unit.TabIndex = 13104
        Me.Cmb_Unit.Visible = False
        '
        'Tvw_VT
        '
        Me.Tvw_VT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_VT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_VT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_VT.FullRowSelect = True
        Me.Tvw_VT.HideSelection = False
        Me.Tvw_VT.Location = New System.Drawing.Point(310, 34)
        Me.Tvw_VT.Name = "Tvw_VT"
        Me.Tvw_VT.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_VT.TabIndex = 13105
        Me.Tvw_VT.Visible = False
        '
        'Tvw_CT
        '
        Me.Tvw_CT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_CT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_CT.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_CT.FullRowSelect = True
        Me.Tvw_CT.HideSelection = False
        Me.Tvw_CT.Location = New System.Drawing.Point(310, 78)
        Me.Tvw_CT.Name = "Tvw_CT"
        Me.Tvw_CT.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_CT.TabIndex = 13106
        Me.Tvw_CT.Visible = False
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Company.Location = New System.Drawing.Point(310, 122)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_Company.TabIndex = 13107
        Me.Cmb_Company.Visible = False
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(310, 153)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(301, 25)
        Me.Cmb_FiscalYear.TabIndex = 13108
        Me.Cmb_FiscalYear.Visible = False
        '
        'Tvw_Coa
        '
        Me.Tvw_Coa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_Coa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_Coa.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_Coa.FullRowSelect = True
        Me.Tvw_Coa.HideSelection = False
        Me.Tvw_Coa.Location = New System.Drawing.Point(310, 184)
        Me.Tvw_Coa.Name = "Tvw_Coa"
        Me.Tvw_Coa.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_Coa.TabIndex = 13109
        Me.Tvw_Coa.Visible = False
        '
        'Tvw_Cust
        '
        Me.Tvw_Cust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_Cust.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_Cust.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_Cust.FullRowSelect = True
        Me.Tvw_Cust.HideSelection = False
        Me.Tvw_Cust.Location = New System.Drawing.Point(310, 228)
        Me.Tvw_Cust.Name = "Tvw_Cust"
        Me.Tvw_Cust.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_Cust.TabIndex = 13110
        Me.Tvw_Cust.Visible = False
        '
        'Tvw_Item
        '
        Me.Tvw_Item.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_Item.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_Item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_Item.FullRowSelect = True
        Me.Tvw_Item.HideSelection = False
        Me.Tvw_Item.Location = New System.Drawing.Point(310, 272)
        Me.Tvw_Item.Name = "Tvw_Item"
        Me.Tvw_Item.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_Item.TabIndex = 13111
        Me.Tvw_Item.Visible = False
        '
        'Tvw_CSV_Coa
        '
        Me.Tvw_CSV_Coa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tvw_CSV_Coa.CheckBoxes = True
        Me.Tvw_CSV_Coa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_CSV_Coa.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_CSV_Coa.Location = New System.Drawing.Point(310, 316)
        Me.Tvw_CSV_Coa.Name = "Tvw_CSV_Coa"
        Me.Tvw_CSV_Coa.Size = New System.Drawing.Size(301, 38)
        Me.Tvw_CSV_Coa.TabIndex = 13112
        Me.Tvw_CSV_Coa.Visible = False
        '
        'Frm_ConfigDataAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(623, 524)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Lbl_FieldName)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ConfigDataAddEdit"
        Me.Text = "CustomerTypesAddEdit"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Txt_Text As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_FieldName As System.Windows.Forms.Label
    Friend WithEvents Cmb_NUM01 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_WinFormName As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_WebFormName As System.Windows.Forms.ComboBox
    Friend WithEvents Dt_DateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tvw_CSV_VT As System.Windows.Forms.TreeView
    Friend WithEvents Tvw_CSV_CT As System.Windows.Forms.TreeView
    Friend WithEvents Cmb_NumRecent As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_CoaType As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Letterhead As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Tvw_VT As System.Windows.Forms.TreeView
    Friend WithEvents Tvw_CT As System.Windows.Forms.TreeView
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Tvw_Coa As System.Windows.Forms.TreeView
    Friend WithEvents Tvw_Cust As System.Windows.Forms.TreeView
    Friend WithEvents Tvw_Item As System.Windows.Forms.TreeView
    Friend WithEvents Tvw_CSV_Coa As System.Windows.Forms.TreeView
    Friend WithEvents Txt_Find As System.Windows.Forms.TextBox
End Class
