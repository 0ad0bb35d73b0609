<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ProcessingRiceOutputByAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Under Mono a dialog that disposes itself inside its own ShowDialog waits for ever, so a
        ' modal dialog is closed first (ShowDialog returns) and the caller's Dispose frees it.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.Cmb_Location = New System.Windows.Forms.ComboBox()
        Me.Lbl_Article = New System.Windows.Forms.Label()
        Me.Cmb_Article = New System.Windows.Forms.ComboBox()
        Me.Lbl_Crop = New System.Windows.Forms.Label()
        Me.Cmb_Crop = New System.Windows.Forms.ComboBox()
        Me.Lbl_Bags = New System.Windows.Forms.Label()
        Me.Txt_Bags = New System.Windows.Forms.TextBox()
        Me.Lbl_WeightPerBag = New System.Windows.Forms.Label()
        Me.Txt_WeightPerBag = New System.Windows.Forms.TextBox()
        Me.Lbl_GrossWeight = New System.Windows.Forms.Label()
        Me.Txt_GrossWeight = New System.Windows.Forms.TextBox()
        Me.Lbl_BardanaWeight = New System.Windows.Forms.Label()
        Me.Txt_BardanaWeight = New System.Windows.Forms.TextBox()
        Me.Lbl_NetWeight = New System.Windows.Forms.Label()
        Me.Txt_NetWeight = New System.Windows.Forms.TextBox()
        Me.Lbl_NetWeightMnd = New System.Windows.Forms.Label()
        Me.Txt_NetWeightMnd = New System.Windows.Forms.TextBox()
        Me.Lbl_Rate = New System.Windows.Forms.Label()
        Me.Txt_Rate = New System.Windows.Forms.TextBox()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Tlp1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(483, 367)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Cancel.TabIndex = 24
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(399, 367)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(75, 31)
        Me.Cmd_Ok.TabIndex = 23
        Me.Cmd_Ok.Text = "&Save"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Tlp1
        '
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 448.0!))
        Me.Tlp1.Controls.Add(Me.Lbl_Location, 0, 0)
        Me.Tlp1.Controls.Add(Me.Cmb_Location, 1, 0)
        Me.Tlp1.Controls.Add(Me.Lbl_Article, 0, 1)
        Me.Tlp1.Controls.Add(Me.Cmb_Article, 1, 1)
        Me.Tlp1.Controls.Add(Me.Lbl_Crop, 0, 2)
        Me.Tlp1.Controls.Add(Me.Cmb_Crop, 1, 2)
        Me.Tlp1.Controls.Add(Me.Lbl_Bags, 0, 3)
        Me.Tlp1.Controls.Add(Me.Txt_Bags, 1, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_WeightPerBag, 0, 4)
        Me.Tlp1.Controls.Add(Me.Txt_WeightPerBag, 1, 4)
        Me.Tlp1.Controls.Add(Me.Lbl_GrossWeight, 0, 5)
        Me.Tlp1.Controls.Add(Me.Txt_GrossWeight, 1, 5)
        Me.Tlp1.Controls.Add(Me.Lbl_BardanaWeight, 0, 6)
        Me.Tlp1.Controls.Add(Me.Txt_BardanaWeight, 1, 6)
        Me.Tlp1.Controls.Add(Me.Lbl_NetWeight, 0, 7)
        Me.Tlp1.Controls.Add(Me.Txt_NetWeight, 1, 7)
        Me.Tlp1.Controls.Add(Me.Lbl_NetWeightMnd, 0, 8)
        Me.Tlp1.Controls.Add(Me.Txt_NetWeightMnd, 1, 8)
        Me.Tlp1.Controls.Add(Me.Lbl_Rate, 0, 9)
        Me.Tlp1.Controls.Add(Me.Txt_Rate, 1, 9)
        Me.Tlp1.Controls.Add(Me.Lbl_Amount, 0, 10)
        Me.Tlp1.Controls.Add(Me.Txt_Amount, 1, 10)
        Me.Tlp1.Location = New System.Drawing.Point(5, 5)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 11
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.Size = New System.Drawing.Size(564, 356)
        Me.Tlp1.TabIndex = 0
        '
        'Lbl_Location
        '
        Me.Lbl_Location.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Location.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Text = "At Location"
        Me.Lbl_Location.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Location
        '
        Me.Cmb_Location.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Location.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.TabIndex = 1
        '
        'Lbl_Article
        '
        Me.Lbl_Article.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Article.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Article.Name = "Lbl_Article"
        Me.Lbl_Article.Text = "Item"
        Me.Lbl_Article.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Article
        '
        Me.Cmb_Article.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_Article.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Article.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmb_Article.Name = "Cmb_Article"
        Me.Cmb_Article.TabIndex = 2
        '
        'Lbl_Crop
        '
        Me.Lbl_Crop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Crop.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Crop.Name = "Lbl_Crop"
        Me.Lbl_Crop.Text = "Crop"
        Me.Lbl_Crop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Crop
        '
        Me.Cmb_Crop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_Crop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Crop.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Cmb_Crop.Name = "Cmb_Crop"
        Me.Cmb_Crop.TabIndex = 3
        '
        'Lbl_Bags
        '
        Me.Lbl_Bags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Bags.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Bags.Name = "Lbl_Bags"
        Me.Lbl_Bags.Text = "Bags"
        Me.Lbl_Bags.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Bags
        '
        Me.Txt_Bags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Bags.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Bags.Name = "Txt_Bags"
        Me.Txt_Bags.TabIndex = 4
        '
        'Lbl_WeightPerBag
        '
        Me.Lbl_WeightPerBag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_WeightPerBag.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_WeightPerBag.Name = "Lbl_WeightPerBag"
        Me.Lbl_WeightPerBag.Text = "Weight/Bag (Kg.)"
        Me.Lbl_WeightPerBag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_WeightPerBag
        '
        Me.Txt_WeightPerBag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_WeightPerBag.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_WeightPerBag.Name = "Txt_WeightPerBag"
        Me.Txt_WeightPerBag.TabIndex = 5
        '
        'Lbl_GrossWeight
        '
        Me.Lbl_GrossWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_GrossWeight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_GrossWeight.Name = "Lbl_GrossWeight"
        Me.Lbl_GrossWeight.Text = "Gross Wt. (Kg.)"
        Me.Lbl_GrossWeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_GrossWeight
        '
        Me.Txt_GrossWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_GrossWeight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_GrossWeight.Name = "Txt_GrossWeight"
        Me.Txt_GrossWeight.TabIndex = 6
        '
        'Lbl_BardanaWeight
        '
        Me.Lbl_BardanaWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_BardanaWeight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_BardanaWeight.Name = "Lbl_BardanaWeight"
        Me.Lbl_BardanaWeight.Text = "Bardana Wt. (Kg.)"
        Me.Lbl_BardanaWeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_BardanaWeight
        '
        Me.Txt_BardanaWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_BardanaWeight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_BardanaWeight.Name = "Txt_BardanaWeight"
        Me.Txt_BardanaWeight.TabIndex = 7
        '
        'Lbl_NetWeight
        '
        Me.Lbl_NetWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_NetWeight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_NetWeight.Name = "Lbl_NetWeight"
        Me.Lbl_NetWeight.Text = "Net Wt. (Kg.)"
        Me.Lbl_NetWeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NetWeight
        '
        Me.Txt_NetWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_NetWeight.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_NetWeight.Name = "Txt_NetWeight"
        Me.Txt_NetWeight.TabIndex = 8
        '
        'Lbl_NetWeightMnd
        '
        Me.Lbl_NetWeightMnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_NetWeightMnd.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_NetWeightMnd.Name = "Lbl_NetWeightMnd"
        Me.Lbl_NetWeightMnd.Text = "Net Wt. (Mnd.)"
        Me.Lbl_NetWeightMnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NetWeightMnd
        '
        Me.Txt_NetWeightMnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_NetWeightMnd.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_NetWeightMnd.Name = "Txt_NetWeightMnd"
        Me.Txt_NetWeightMnd.TabIndex = 9
        '
        'Lbl_Rate
        '
        Me.Lbl_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Rate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Rate.Name = "Lbl_Rate"
        Me.Lbl_Rate.Text = "Rate (Mnd.)"
        Me.Lbl_Rate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Rate
        '
        Me.Txt_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Rate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Rate.Name = "Txt_Rate"
        Me.Txt_Rate.TabIndex = 10
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Amount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Text = "Amount"
        Me.Lbl_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Amount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.[Point], CType(0, Byte))
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.TabIndex = 11
        '
        'Frm_ProcessingRiceOutputByAddEdit
        '
        Me.AcceptButton = Me.Cmd_Ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(574, 409)
        Me.Controls.Add(Me.Tlp1)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ProcessingRiceOutputByAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_ProcessingRiceOutputByAddEdit"
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Tlp1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Location As System.Windows.Forms.Label
    Friend WithEvents Cmb_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Article As System.Windows.Forms.Label
    Friend WithEvents Cmb_Article As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Crop As System.Windows.Forms.Label
    Friend WithEvents Cmb_Crop As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Bags As System.Windows.Forms.Label
    Friend WithEvents Txt_Bags As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_WeightPerBag As System.Windows.Forms.Label
    Friend WithEvents Txt_WeightPerBag As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_GrossWeight As System.Windows.Forms.Label
    Friend WithEvents Txt_GrossWeight As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_BardanaWeight As System.Windows.Forms.Label
    Friend WithEvents Txt_BardanaWeight As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NetWeight As System.Windows.Forms.Label
    Friend WithEvents Txt_NetWeight As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NetWeightMnd As System.Windows.Forms.Label
    Friend WithEvents Txt_NetWeightMnd As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Rate As System.Windows.Forms.Label
    Friend WithEvents Txt_Rate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
End Class
