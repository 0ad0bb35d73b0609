<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CoaAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The dialog disposes itself from its own buttons while its ShowDialog runs; under Mono that
        ' loop then waits for ever, so a modal dialog is closed first (ShowDialog returns) and the
        ' caller's Dispose after ShowDialog frees it.
        If disposing AndAlso Modal Then Close() : Return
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
        Me.Cmd_Cancel = New System.Windows.Forms.Button
        Me.Cmd_Ok = New System.Windows.Forms.Button
        Me.Txt_CoaName = New System.Windows.Forms.TextBox
        Me.Lbl_CoaId = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Cmb_Type = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Cmb_IsPostable = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SlcMultiCombo_HeadOfAccount = New slcMultiCombo.slcMultiCombo
        Me.Flp_AddEdit = New System.Windows.Forms.FlowLayoutPanel
        Me.Tlp_CoaName = New System.Windows.Forms.TableLayoutPanel
        Me.Tlp_CoaName_Urdu = New System.Windows.Forms.TableLayoutPanel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Txt_CoaName_Urdu = New System.Windows.Forms.TextBox
        Me.Tlp_Ref = New System.Windows.Forms.TableLayoutPanel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Txt_Ref = New System.Windows.Forms.TextBox
        Me.Tlp_IsPostable = New System.Windows.Forms.TableLayoutPanel
        Me.Tlp_Active = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_Active = New System.Windows.Forms.Label
        Me.Cmb_Active = New System.Windows.Forms.ComboBox
        Me.Tlp_LinkedAccount = New System.Windows.Forms.TableLayoutPanel
        Me.SlcMultiCombo_LlinkedAccount = New slcMultiCombo.slcMultiCombo
        Me.Label8 = New System.Windows.Forms.Label
        Me.Cmb_LinkedCOA = New System.Windows.Forms.ComboBox
        Me.Tlp_HeadOfAccount = New System.Windows.Forms.TableLayoutPanel
        Me.Tlp_Type = New System.Windows.Forms.TableLayoutPanel
        Me.Tlp_CompareWithAccount = New System.Windows.Forms.TableLayoutPanel
        Me.SlcMultiCombo_CoaCompare = New slcMultiCombo.slcMultiCombo
        Me.Label5 = New System.Windows.Forms.Label
        Me.Tlp_OkCancel = New System.Windows.Forms.TableLayoutPanel
        Me.Tlp_CoaName_Audit = New System.Windows.Forms.TableLayoutPanel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Txt_CoaName_Audit = New System.Windows.Forms.TextBox
        Me.Flp_AddEdit.SuspendLayout()
        Me.Tlp_CoaName.SuspendLayout()
        Me.Tlp_CoaName_Urdu.SuspendLayout()
        Me.Tlp_Ref.SuspendLayout()
        Me.Tlp_IsPostable.SuspendLayout()
        Me.Tlp_Active.SuspendLayout()
        Me.Tlp_LinkedAccount.SuspendLayout()
        Me.Tlp_HeadOfAccount.SuspendLayout()
        Me.Tlp_Type.SuspendLayout()
        Me.Tlp_CompareWithAccount.SuspendLayout()
        Me.Tlp_OkCancel.SuspendLayout()
        Me.Tlp_CoaName_Audit.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Orange
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(327, 3)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(89, 31)
        Me.Cmd_Cancel.TabIndex = 1
        Me.Cmd_Cancel.Text = "Cance&l"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DimGray
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(232, 3)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(89, 31)
        Me.Cmd_Ok.TabIndex = 0
        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Txt_CoaName
        '
        Me.Txt_CoaName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CoaName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CoaName.Location = New System.Drawing.Point(143, 3)
        Me.Txt_CoaName.Name = "Txt_CoaName"
        Me.Txt_CoaName.Size = New System.Drawing.Size(275, 25)
        Me.Txt_CoaName.TabIndex = 0
        '
        'Lbl_CoaId
        '
        Me.Lbl_CoaId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_CoaId.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CoaId.Location = New System.Drawing.Point(401, 359)
        Me.Lbl_CoaId.Name = "Lbl_CoaId"
        Me.Lbl_CoaId.Size = New System.Drawing.Size(49, 17)
        Me.Lbl_CoaId.TabIndex = 19
        Me.Lbl_CoaId.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 17)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Head of Account"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Account Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(381, 359)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 17)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "#"
        Me.Label1.Visible = False
        '
        'Cmb_Type
        '
        Me.Cmb_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Type.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Type.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Type.FormattingEnabled = True
        Me.Cmb_Type.Location = New System.Drawing.Point(143, 3)
        Me.Cmb_Type.Name = "Cmb_Type"
        Me.Cmb_Type.Size = New System.Drawing.Size(275, 25)
        Me.Cmb_Type.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 17)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Group"
        '
        'Cmb_IsPostable
        '
        Me.Cmb_IsPostable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IsPostable.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_IsPostable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_IsPostable.FormattingEnabled = True
        Me.Cmb_IsPostable.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_IsPostable.Location = New System.Drawing.Point(143, 3)
        Me.Cmb_IsPostable.Name = "Cmb_IsPostable"
        Me.Cmb_IsPostable.Size = New System.Drawing.Size(88, 25)
        Me.Cmb_IsPostable.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 17)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Is Postable ?"
        '
        'SlcMultiCombo_HeadOfAccount
        '
        Me.SlcMultiCombo_HeadOfAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_HeadOfAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_HeadOfAccount.Location = New System.Drawing.Point(143, 3)
        Me.SlcMultiCombo_HeadOfAccount.MyId = ""
        Me.SlcMultiCombo_HeadOfAccount.MyText = ""
        Me.SlcMultiCombo_HeadOfAccount.Name = "SlcMultiCombo_HeadOfAccount"
        Me.SlcMultiCombo_HeadOfAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_HeadOfAccount.TabIndex = 2
        '
        'Flp_AddEdit
        '
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_CoaName)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_CoaName_Audit)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_CoaName_Urdu)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_Ref)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_IsPostable)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_Active)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_LinkedAccount)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_HeadOfAccount)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_Type)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_CompareWithAccount)
        Me.Flp_AddEdit.Controls.Add(Me.Tlp_OkCancel)
        Me.Flp_AddEdit.Location = New System.Drawing.Point(4, 2)
        Me.Flp_AddEdit.Name = "Flp_AddEdit"
        Me.Flp_AddEdit.Size = New System.Drawing.Size(448, 390)
        Me.Flp_AddEdit.TabIndex = 31
        '
        'Tlp_CoaName
        '
        Me.Tlp_CoaName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CoaName.ColumnCount = 2
        Me.Tlp_CoaName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_CoaName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CoaName.Controls.Add(Me.Label2, 0, 0)
        Me.Tlp_CoaName.Controls.Add(Me.Txt_CoaName, 1, 0)
        Me.Tlp_CoaName.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_CoaName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CoaName.Name = "Tlp_CoaName"
        Me.Tlp_CoaName.RowCount = 1
        Me.Tlp_CoaName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName.Size = New System.Drawing.Size(440, 34)
        Me.Tlp_CoaName.TabIndex = 0
        '
        'Tlp_CoaName_Urdu
        '
        Me.Tlp_CoaName_Urdu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CoaName_Urdu.ColumnCount = 2
        Me.Tlp_CoaName_Urdu.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_CoaName_Urdu.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CoaName_Urdu.Controls.Add(Me.Label6, 0, 0)
        Me.Tlp_CoaName_Urdu.Controls.Add(Me.Txt_CoaName_Urdu, 1, 0)
        Me.Tlp_CoaName_Urdu.Location = New System.Drawing.Point(0, 68)
        Me.Tlp_CoaName_Urdu.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CoaName_Urdu.Name = "Tlp_CoaName_Urdu"
        Me.Tlp_CoaName_Urdu.RowCount = 1
        Me.Tlp_CoaName_Urdu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName_Urdu.Size = New System.Drawing.Size(440, 34)
        Me.Tlp_CoaName_Urdu.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(3, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Acc. Name (Urdu)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CoaName_Urdu
        '
        Me.Txt_CoaName_Urdu.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CoaName_Urdu.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CoaName_Urdu.Location = New System.Drawing.Point(143, 3)
        Me.Txt_CoaName_Urdu.Name = "Txt_CoaName_Urdu"
        Me.Txt_CoaName_Urdu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txt_CoaName_Urdu.Size = New System.Drawing.Size(275, 25)
        Me.Txt_CoaName_Urdu.TabIndex = 0
        '
        'Tlp_Ref
        '
        Me.Tlp_Ref.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Ref.ColumnCount = 2
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Ref.Controls.Add(Me.Label9, 0, 0)
        Me.Tlp_Ref.Controls.Add(Me.Txt_Ref, 1, 0)
        Me.Tlp_Ref.Location = New System.Drawing.Point(0, 102)
        Me.Tlp_Ref.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Ref.Name = "Tlp_Ref"
        Me.Tlp_Ref.RowCount = 1
        Me.Tlp_Ref.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Ref.Size = New System.Drawing.Size(440, 34)
        Me.Tlp_Ref.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Ledger Folio"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Ref.Location = New System.Drawing.Point(143, 3)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(275, 25)
        Me.Txt_Ref.TabIndex = 0
        '
        'Tlp_IsPostable
        '
        Me.Tlp_IsPostable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_IsPostable.ColumnCount = 2
        Me.Tlp_IsPostable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_IsPostable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.Tlp_IsPostable.Controls.Add(Me.Label7, 0, 0)
        Me.Tlp_IsPostable.Controls.Add(Me.Cmb_IsPostable, 1, 0)
        Me.Tlp_IsPostable.Location = New System.Drawing.Point(0, 136)
        Me.Tlp_IsPostable.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_IsPostable.Name = "Tlp_IsPostable"
        Me.Tlp_IsPostable.RowCount = 1
        Me.Tlp_IsPostable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_IsPostable.Size = New System.Drawing.Size(390, 31)
        Me.Tlp_IsPostable.TabIndex = 4
        '
        'Tlp_Active
        '
        Me.Tlp_Active.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Active.ColumnCount = 2
        Me.Tlp_Active.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_Active.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.Tlp_Active.Controls.Add(Me.Lbl_Active, 0, 0)
        Me.Tlp_Active.Controls.Add(Me.Cmb_Active, 1, 0)
        Me.Tlp_Active.Location = New System.Drawing.Point(0, 167)
        Me.Tlp_Active.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Active.Name = "Tlp_Active"
        Me.Tlp_Active.RowCount = 1
        Me.Tlp_Active.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Active.Size = New System.Drawing.Size(390, 31)
        Me.Tlp_Active.TabIndex = 5
        '
        'Lbl_Active
        '
        Me.Lbl_Active.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Active.AutoSize = True
        Me.Lbl_Active.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Active.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Active.Location = New System.Drawing.Point(3, 7)
        Me.Lbl_Active.Name = "Lbl_Active"
        Me.Lbl_Active.Size = New System.Drawing.Size(42, 17)
        Me.Lbl_Active.TabIndex = 30
        Me.Lbl_Active.Text = "Active"
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_Active.Location = New System.Drawing.Point(143, 3)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(88, 25)
        Me.Cmb_Active.TabIndex = 1
        '
        'Tlp_LinkedAccount
        '
        Me.Tlp_LinkedAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LinkedAccount.ColumnCount = 2
        Me.Tlp_LinkedAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_LinkedAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_LinkedAccount.Controls.Add(Me.SlcMultiCombo_LlinkedAccount, 1, 1)
        Me.Tlp_LinkedAccount.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_LinkedAccount.Controls.Add(Me.Cmb_LinkedCOA, 1, 0)
        Me.Tlp_LinkedAccount.Location = New System.Drawing.Point(0, 198)
        Me.Tlp_LinkedAccount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LinkedAccount.Name = "Tlp_LinkedAccount"
        Me.Tlp_LinkedAccount.RowCount = 2
        Me.Tlp_LinkedAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_LinkedAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_LinkedAccount.Size = New System.Drawing.Size(440, 58)
        Me.Tlp_LinkedAccount.TabIndex = 6
        '
        'SlcMultiCombo_LlinkedAccount
        '
        Me.SlcMultiCombo_LlinkedAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LlinkedAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LlinkedAccount.Location = New System.Drawing.Point(143, 32)
        Me.SlcMultiCombo_LlinkedAccount.MyId = ""
        Me.SlcMultiCombo_LlinkedAccount.MyText = ""
        Me.SlcMultiCombo_LlinkedAccount.Name = "SlcMultiCombo_LlinkedAccount"
        Me.SlcMultiCombo_LlinkedAccount.Size = New System.Drawing.Size(288, 20)
        Me.SlcMultiCombo_LlinkedAccount.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 17)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Linked To"
        '
        'Cmb_LinkedCOA
        '
        Me.Cmb_LinkedCOA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LinkedCOA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LinkedCOA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_LinkedCOA.FormattingEnabled = True
        Me.Cmb_LinkedCOA.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_LinkedCOA.Location = New System.Drawing.Point(143, 3)
        Me.Cmb_LinkedCOA.Name = "Cmb_LinkedCOA"
        Me.Cmb_LinkedCOA.Size = New System.Drawing.Size(237, 25)
        Me.Cmb_LinkedCOA.TabIndex = 1
        '
        'Tlp_HeadOfAccount
        '
        Me.Tlp_HeadOfAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_HeadOfAccount.ColumnCount = 2
        Me.Tlp_HeadOfAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_HeadOfAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_HeadOfAccount.Controls.Add(Me.SlcMultiCombo_HeadOfAccount, 1, 0)
        Me.Tlp_HeadOfAccount.Controls.Add(Me.Label3, 0, 0)
        Me.Tlp_HeadOfAccount.Location = New System.Drawing.Point(0, 256)
        Me.Tlp_HeadOfAccount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_HeadOfAccount.Name = "Tlp_HeadOfAccount"
        Me.Tlp_HeadOfAccount.RowCount = 1
        Me.Tlp_HeadOfAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_HeadOfAccount.Size = New System.Drawing.Size(440, 26)
        Me.Tlp_HeadOfAccount.TabIndex = 7
        '
        'Tlp_Type
        '
        Me.Tlp_Type.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Type.ColumnCount = 2
        Me.Tlp_Type.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_Type.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Type.Controls.Add(Me.Label4, 0, 0)
        Me.Tlp_Type.Controls.Add(Me.Cmb_Type, 1, 0)
        Me.Tlp_Type.Location = New System.Drawing.Point(0, 282)
        Me.Tlp_Type.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Type.Name = "Tlp_Type"
        Me.Tlp_Type.RowCount = 1
        Me.Tlp_Type.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Type.Size = New System.Drawing.Size(440, 31)
        Me.Tlp_Type.TabIndex = 8
        '
        'Tlp_CompareWithAccount
        '
        Me.Tlp_CompareWithAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CompareWithAccount.ColumnCount = 2
        Me.Tlp_CompareWithAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_CompareWithAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CompareWithAccount.Controls.Add(Me.SlcMultiCombo_CoaCompare, 1, 0)
        Me.Tlp_CompareWithAccount.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_CompareWithAccount.Location = New System.Drawing.Point(0, 313)
        Me.Tlp_CompareWithAccount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CompareWithAccount.Name = "Tlp_CompareWithAccount"
        Me.Tlp_CompareWithAccount.RowCount = 1
        Me.Tlp_CompareWithAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CompareWithAccount.Size = New System.Drawing.Size(440, 34)
        Me.Tlp_CompareWithAccount.TabIndex = 9
        '
        'SlcMultiCombo_CoaCompare
        '
        Me.SlcMultiCombo_CoaCompare.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CoaCompare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CoaCompare.Location = New System.Drawing.Point(143, 3)
        Me.SlcMultiCombo_CoaCompare.MyId = ""
        Me.SlcMultiCombo_CoaCompare.MyText = ""
        Me.SlcMultiCombo_CoaCompare.Name = "SlcMultiCombo_CoaCompare"
        Me.SlcMultiCombo_CoaCompare.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CoaCompare.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 34)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Compare with Account"
        '
        'Tlp_OkCancel
        '
        Me.Tlp_OkCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OkCancel.ColumnCount = 3
        Me.Tlp_OkCancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 229.0!))
        Me.Tlp_OkCancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.Tlp_OkCancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.Tlp_OkCancel.Controls.Add(Me.Cmd_Ok, 1, 0)
        Me.Tlp_OkCancel.Controls.Add(Me.Cmd_Cancel, 2, 0)
        Me.Tlp_OkCancel.Location = New System.Drawing.Point(0, 347)
        Me.Tlp_OkCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OkCancel.Name = "Tlp_OkCancel"
        Me.Tlp_OkCancel.RowCount = 1
        Me.Tlp_OkCancel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_OkCancel.Size = New System.Drawing.Size(419, 37)
        Me.Tlp_OkCancel.TabIndex = 10
        '
        'Tlp_CoaName_Audit
        '
        Me.Tlp_CoaName_Audit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CoaName_Audit.ColumnCount = 2
        Me.Tlp_CoaName_Audit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_CoaName_Audit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CoaName_Audit.Controls.Add(Me.Label10, 0, 0)
        Me.Tlp_CoaName_Audit.Controls.Add(Me.Txt_CoaName_Audit, 1, 0)
        Me.Tlp_CoaName_Audit.Location = New System.Drawing.Point(0, 34)
        Me.Tlp_CoaName_Audit.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CoaName_Audit.Name = "Tlp_CoaName_Audit"
        Me.Tlp_CoaName_Audit.RowCount = 1
        Me.Tlp_CoaName_Audit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_CoaName_Audit.Size = New System.Drawing.Size(440, 34)
        Me.Tlp_CoaName_Audit.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(3, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Acc. Name (Eng.)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CoaName_Audit
        '
        Me.Txt_CoaName_Audit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CoaName_Audit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CoaName_Audit.Location = New System.Drawing.Point(143, 3)
        Me.Txt_CoaName_Audit.Name = "Txt_CoaName_Audit"
        Me.Txt_CoaName_Audit.Size = New System.Drawing.Size(275, 25)
        Me.Txt_CoaName_Audit.TabIndex = 0
        '
        'Frm_CoaAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(453, 397)
        Me.Controls.Add(Me.Flp_AddEdit)
        Me.Controls.Add(Me.Lbl_CoaId)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CoaAddEdit"
        Me.Text = "Frm_CoaAddEdit"
        Me.Flp_AddEdit.ResumeLayout(False)
        Me.Flp_AddEdit.PerformLayout()
        Me.Tlp_CoaName.ResumeLayout(False)
        Me.Tlp_CoaName.PerformLayout()
        Me.Tlp_CoaName_Urdu.ResumeLayout(False)
        Me.Tlp_CoaName_Urdu.PerformLayout()
        Me.Tlp_Ref.ResumeLayout(False)
        Me.Tlp_Ref.PerformLayout()
        Me.Tlp_IsPostable.ResumeLayout(False)
        Me.Tlp_IsPostable.PerformLayout()
        Me.Tlp_Active.ResumeLayout(False)
        Me.Tlp_Active.PerformLayout()
        Me.Tlp_LinkedAccount.ResumeLayout(False)
        Me.Tlp_LinkedAccount.PerformLayout()
        Me.Tlp_HeadOfAccount.ResumeLayout(False)
        Me.Tlp_HeadOfAccount.PerformLayout()
        Me.Tlp_Type.ResumeLayout(False)
        Me.Tlp_Type.PerformLayout()
        Me.Tlp_CompareWithAccount.ResumeLayout(False)
        Me.Tlp_CompareWithAccount.PerformLayout()
        Me.Tlp_OkCancel.ResumeLayout(False)
        Me.Tlp_CoaName_Audit.ResumeLayout(False)
        Me.Tlp_CoaName_Audit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Txt_CoaName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CoaId As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cmb_IsPostable As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label

    Friend WithEvents SlcMultiCombo_HeadOfAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Flp_AddEdit As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Tlp_CoaName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_IsPostable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_HeadOfAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Type As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_OkCancel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_LinkedAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LlinkedAccount As slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmb_LinkedCOA As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_CompareWithAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SlcMultiCombo_CoaCompare As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Tlp_Active As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Active As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_CoaName_Urdu As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_CoaName_Urdu As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Ref As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_CoaName_Audit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_CoaName_Audit As System.Windows.Forms.TextBox
End Class
