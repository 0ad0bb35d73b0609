<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleTaxInvoiceAddEdit_Dc4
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Grd_UnInvoicedDCs = New System.Windows.Forms.DataGridView
        Me.Cmd_ShowResults = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.Tlp_SerializedInventory = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label
        Me.Lbl_Serial = New System.Windows.Forms.Label
        Me.Txt_Serial = New System.Windows.Forms.TextBox
        Me.Dt_ExpiryFrom = New System.Windows.Forms.DateTimePicker
        Me.Dt_ExpiryTo = New System.Windows.Forms.DateTimePicker
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo
        Me.Lbl_ItemName = New System.Windows.Forms.Label
        Me.Tlp_Item = New System.Windows.Forms.TableLayoutPanel
        Me.Txt_Ref = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_Id = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Dt_To = New System.Windows.Forms.DateTimePicker
        Me.Dt_From = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Lbl_ItemBarcode = New System.Windows.Forms.Label
        Me.Txt_Barcode = New System.Windows.Forms.TextBox
        CType(Me.Grd_UnInvoicedDCs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_SerializedInventory.SuspendLayout()
        Me.Tlp_Item.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grd_UnInvoicedDCs
        '
        Me.Grd_UnInvoicedDCs.AllowUserToAddRows = False
        Me.Grd_UnInvoicedDCs.AllowUserToDeleteRows = False
        Me.Grd_UnInvoicedDCs.AllowUserToResizeRows = False
        Me.Grd_UnInvoicedDCs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Grd_UnInvoicedDCs.BackgroundColor = System.Drawing.Color.White
        Me.Grd_UnInvoicedDCs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_UnInvoicedDCs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_UnInvoicedDCs.GridColor = System.Drawing.Color.White
        Me.Grd_UnInvoicedDCs.Location = New System.Drawing.Point(0, 168)
        Me.Grd_UnInvoicedDCs.MultiSelect = False
        Me.Grd_UnInvoicedDCs.Name = "Grd_UnInvoicedDCs"
        Me.Grd_UnInvoicedDCs.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grd_UnInvoicedDCs.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_UnInvoicedDCs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_UnInvoicedDCs.Size = New System.Drawing.Size(1103, 307)
        Me.Grd_UnInvoicedDCs.TabIndex = 4
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.AutoSize = True
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(1001, 8)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(94, 31)
        Me.Cmd_ShowResults.TabIndex = 2
        Me.Cmd_ShowResults.Text = "&Show"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cancel.ForeColor = System.Drawing.Color.White
        Me.Cancel.Location = New System.Drawing.Point(1001, 39)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 31)
        Me.Cancel.TabIndex = 3
        Me.Cancel.Text = "&Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'Tlp_SerializedInventory
        '
        Me.Tlp_SerializedInventory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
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
        Me.Tlp_SerializedInventory.Location = New System.Drawing.Point(364, 4)
        Me.Tlp_SerializedInventory.Name = "Tlp_SerializedInventory"
        Me.Tlp_SerializedInventory.RowCount = 3
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_SerializedInventory.Size = New System.Drawing.Size(627, 83)
        Me.Tlp_SerializedInventory.TabIndex = 1
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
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
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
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
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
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
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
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
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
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
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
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
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(73, 141)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 5
        '
        'Lbl_ItemName
        '
        Me.Lbl_ItemName.AutoSize = True
        Me.Lbl_ItemName.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemName.Location = New System.Drawing.Point(3, 138)
        Me.Lbl_ItemName.Name = "Lbl_ItemName"
        Me.Lbl_ItemName.Size = New System.Drawing.Size(33, 17)
        Me.Lbl_ItemName.TabIndex = 206
        Me.Lbl_ItemName.Text = "Item"
        '
        'Tlp_Item
        '
        Me.Tlp_Item.AutoSize = True
        Me.Tlp_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Item.ColumnCount = 2
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Item.Controls.Add(Me.Txt_Ref, 1, 1)
        Me.Tlp_Item.Controls.Add(Me.Label4, 0, 1)
        Me.Tlp_Item.Controls.Add(Me.Txt_Id, 1, 0)
        Me.Tlp_Item.Controls.Add(Me.Label3, 0, 0)
        Me.Tlp_Item.Controls.Add(Me.Dt_To, 1, 3)
        Me.Tlp_Item.Controls.Add(Me.Dt_From, 1, 2)
        Me.Tlp_Item.Controls.Add(Me.Label2, 0, 3)
        Me.Tlp_Item.Controls.Add(Me.Label1, 0, 2)
        Me.Tlp_Item.Controls.Add(Me.Lbl_ItemName, 0, 5)
        Me.Tlp_Item.Controls.Add(Me.SlcMultiCombo_Item, 1, 5)
        Me.Tlp_Item.Controls.Add(Me.Lbl_ItemBarcode, 0, 4)
        Me.Tlp_Item.Controls.Add(Me.Txt_Barcode, 1, 4)
        Me.Tlp_Item.Location = New System.Drawing.Point(0, 1)
        Me.Tlp_Item.Name = "Tlp_Item"
        Me.Tlp_Item.RowCount = 6
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Item.Size = New System.Drawing.Size(360, 164)
        Me.Tlp_Item.TabIndex = 0
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(73, 33)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Ref.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 17)
        Me.Label4.TabIndex = 211
        Me.Label4.Text = "Ref."
        '
        'Txt_Id
        '
        Me.Txt_Id.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(73, 3)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Id.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 210
        Me.Label3.Text = "Trans. #"
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(73, 89)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.Size = New System.Drawing.Size(165, 25)
        Me.Dt_To.TabIndex = 3
        Me.Dt_To.Value = New Date(2013, 2, 23, 23, 59, 0, 0)
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(73, 63)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(165, 25)
        Me.Dt_From.TabIndex = 2
        Me.Dt_From.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 17)
        Me.Label2.TabIndex = 209
        Me.Label2.Text = "To"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 17)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "From"
        '
        'Lbl_ItemBarcode
        '
        Me.Lbl_ItemBarcode.AutoSize = True
        Me.Lbl_ItemBarcode.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemBarcode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemBarcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemBarcode.Location = New System.Drawing.Point(3, 112)
        Me.Lbl_ItemBarcode.Name = "Lbl_ItemBarcode"
        Me.Lbl_ItemBarcode.Size = New System.Drawing.Size(56, 17)
        Me.Lbl_ItemBarcode.TabIndex = 208
        Me.Lbl_ItemBarcode.Text = "Barcode"
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(73, 115)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 4
        '
        'Frm_SaleTaxInvoiceAddEdit_Dc4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1103, 476)
        Me.Controls.Add(Me.Tlp_Item)
        Me.Controls.Add(Me.Tlp_SerializedInventory)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Cmd_ShowResults)
        Me.Controls.Add(Me.Grd_UnInvoicedDCs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoiceAddEdit_Dc3"
        Me.Text = "Select Delivery Challan"
        CType(Me.Grd_UnInvoicedDCs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_SerializedInventory.ResumeLayout(False)
        Me.Tlp_SerializedInventory.PerformLayout()
        Me.Tlp_Item.ResumeLayout(False)
        Me.Tlp_Item.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grd_UnInvoicedDCs As System.Windows.Forms.DataGridView
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Tlp_SerializedInventory As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Attrib1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Serial As System.Windows.Forms.Label
    Friend WithEvents Txt_Serial As System.Windows.Forms.TextBox
    Friend WithEvents Dt_ExpiryFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_ExpiryTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Attrib2 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Attrib2 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Attrib3 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Attrib3 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Attrib4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib5 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Attrib4 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib5 As System.Windows.Forms.ComboBox
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents Tlp_Item As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ItemBarcode As System.Windows.Forms.Label
    Friend WithEvents Txt_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
