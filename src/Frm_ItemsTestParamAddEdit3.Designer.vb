<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ItemsTestParamAddEdit3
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
        Me.Txt_ItemsTransId = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_Seq = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Cmd_Ok = New System.Windows.Forms.Button()
        Me.Lbl_ItemId = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cmb_ResultType = New System.Windows.Forms.ComboBox()
        Me.Panel_Range = New System.Windows.Forms.Panel()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_AgeFrom = New System.Windows.Forms.TextBox()
        Me.Txt_FemaleTo = New System.Windows.Forms.TextBox()
        Me.Txt_AgeTo = New System.Windows.Forms.TextBox()
        Me.Txt_FemaleFrom = New System.Windows.Forms.TextBox()
        Me.Cmb_AgeUnit = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_MaleTo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_MaleFrom = New System.Windows.Forms.TextBox()
        Me.Txt_Unit = New System.Windows.Forms.TextBox()
        Me.Txt_NormalRange = New System.Windows.Forms.TextBox()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Txt_ParamName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel_Range.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt_ItemsTransId
        '
        Me.Txt_ItemsTransId.Location = New System.Drawing.Point(43, 126)
        Me.Txt_ItemsTransId.Name = "Txt_ItemsTransId"
        Me.Txt_ItemsTransId.Size = New System.Drawing.Size(61, 20)
        Me.Txt_ItemsTransId.TabIndex = 73
        Me.Txt_ItemsTransId.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Id2"
        Me.Label6.Visible = False
        '
        'Txt_Seq
        '
        Me.Txt_Seq.Location = New System.Drawing.Point(43, 147)
        Me.Txt_Seq.Name = "Txt_Seq"
        Me.Txt_Seq.Size = New System.Drawing.Size(61, 20)
        Me.Txt_Seq.TabIndex = 64
        Me.Txt_Seq.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Seq"
        Me.Label5.Visible = False
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Coral
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Cancel.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cancel.Location = New System.Drawing.Point(257, 151)
        Me.Cmd_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(106, 31)
        Me.Cmd_Cancel.TabIndex = 10
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Ok
        '
        Me.Cmd_Ok.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Ok.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Ok.ForeColor = System.Drawing.Color.White
        Me.Cmd_Ok.Location = New System.Drawing.Point(139, 151)
        Me.Cmd_Ok.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Size = New System.Drawing.Size(106, 31)
        Me.Cmd_Ok.TabIndex = 9
        Me.Cmd_Ok.Text = "&Save"
        Me.Cmd_Ok.UseVisualStyleBackColor = False
        '
        'Lbl_ItemId
        '
        Me.Lbl_ItemId.AutoSize = True
        Me.Lbl_ItemId.Location = New System.Drawing.Point(916, 9)
        Me.Lbl_ItemId.Name = "Lbl_ItemId"
        Me.Lbl_ItemId.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_ItemId.TabIndex = 67
        Me.Lbl_ItemId.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Cmb_ResultType)
        Me.Panel1.Controls.Add(Me.Panel_Range)
        Me.Panel1.Controls.Add(Me.Txt_Unit)
        Me.Panel1.Controls.Add(Me.Txt_NormalRange)
        Me.Panel1.Controls.Add(Me.Lbl_Attrib3)
        Me.Panel1.Controls.Add(Me.Lbl_Serial)
        Me.Panel1.Controls.Add(Me.Txt_ParamName)
        Me.Panel1.Controls.Add(Me.Txt_ItemsTransId)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Txt_Seq)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Cmd_Cancel)
        Me.Panel1.Controls.Add(Me.Cmd_Ok)
        Me.Panel1.Controls.Add(Me.Lbl_ItemId)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(746, 196)
        Me.Panel1.TabIndex = 2
        Me.Panel1.TabStop = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(15, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 25)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "Result Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmb_ResultType
        '
        Me.Cmb_ResultType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ResultType.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Cmb_ResultType.FormattingEnabled = True
        Me.Cmb_ResultType.Items.AddRange(New Object() {"Range", "Descriptive", "Seen/Not Seen", "Positive/Negative"})
        Me.Cmb_ResultType.Location = New System.Drawing.Point(123, 83)
        Me.Cmb_ResultType.Name = "Cmb_ResultType"
        Me.Cmb_ResultType.Size = New System.Drawing.Size(240, 25)
        Me.Cmb_ResultType.TabIndex = 2
        '
        'Panel_Range
        '
        Me.Panel_Range.Controls.Add(Me.Lbl_Attrib2)
        Me.Panel_Range.Controls.Add(Me.Label10)
        Me.Panel_Range.Controls.Add(Me.Label2)
        Me.Panel_Range.Controls.Add(Me.Label11)
        Me.Panel_Range.Controls.Add(Me.Txt_AgeFrom)
        Me.Panel_Range.Controls.Add(Me.Txt_FemaleTo)
        Me.Panel_Range.Controls.Add(Me.Txt_AgeTo)
        Me.Panel_Range.Controls.Add(Me.Txt_FemaleFrom)
        Me.Panel_Range.Controls.Add(Me.Cmb_AgeUnit)
        Me.Panel_Range.Controls.Add(Me.Label9)
        Me.Panel_Range.Controls.Add(Me.Label8)
        Me.Panel_Range.Controls.Add(Me.Label4)
        Me.Panel_Range.Controls.Add(Me.Txt_MaleTo)
        Me.Panel_Range.Controls.Add(Me.Label7)
        Me.Panel_Range.Controls.Add(Me.Txt_MaleFrom)
        Me.Panel_Range.Location = New System.Drawing.Point(379, 20)
        Me.Panel_Range.Name = "Panel_Range"
        Me.Panel_Range.Size = New System.Drawing.Size(355, 164)
        Me.Panel_Range.TabIndex = 3
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.BackColor = System.Drawing.Color.ForestGreen
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.White
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 3)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(98, 28)
        Me.Lbl_Attrib2.TabIndex = 183
        Me.Lbl_Attrib2.Text = "Age From"
        Me.Lbl_Attrib2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(190, 131)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 25)
        Me.Label10.TabIndex = 199
        Me.Label10.Text = "To"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.ForestGreen
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(167, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 28)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(3, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 25)
        Me.Label11.TabIndex = 198
        Me.Label11.Text = "From"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_AgeFrom
        '
        Me.Txt_AgeFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AgeFrom.Location = New System.Drawing.Point(105, 4)
        Me.Txt_AgeFrom.Name = "Txt_AgeFrom"
        Me.Txt_AgeFrom.Size = New System.Drawing.Size(56, 25)
        Me.Txt_AgeFrom.TabIndex = 2
        Me.Txt_AgeFrom.Text = "0"
        '
        'Txt_FemaleTo
        '
        Me.Txt_FemaleTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FemaleTo.Location = New System.Drawing.Point(238, 132)
        Me.Txt_FemaleTo.Name = "Txt_FemaleTo"
        Me.Txt_FemaleTo.Size = New System.Drawing.Size(113, 25)
        Me.Txt_FemaleTo.TabIndex = 8
        Me.Txt_FemaleTo.Text = "0"
        '
        'Txt_AgeTo
        '
        Me.Txt_AgeTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AgeTo.Location = New System.Drawing.Point(220, 6)
        Me.Txt_AgeTo.Name = "Txt_AgeTo"
        Me.Txt_AgeTo.Size = New System.Drawing.Size(56, 25)
        Me.Txt_AgeTo.TabIndex = 3
        Me.Txt_AgeTo.Text = "0"
        '
        'Txt_FemaleFrom
        '
        Me.Txt_FemaleFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FemaleFrom.Location = New System.Drawing.Point(70, 132)
        Me.Txt_FemaleFrom.Name = "Txt_FemaleFrom"
        Me.Txt_FemaleFrom.Size = New System.Drawing.Size(113, 25)
        Me.Txt_FemaleFrom.TabIndex = 7
        Me.Txt_FemaleFrom.Text = "0"
        '
        'Cmb_AgeUnit
        '
        Me.Cmb_AgeUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_AgeUnit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Cmb_AgeUnit.FormattingEnabled = True
        Me.Cmb_AgeUnit.Location = New System.Drawing.Point(282, 6)
        Me.Cmb_AgeUnit.Name = "Cmb_AgeUnit"
        Me.Cmb_AgeUnit.Size = New System.Drawing.Size(69, 25)
        Me.Cmb_AgeUnit.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(190, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 25)
        Me.Label9.TabIndex = 195
        Me.Label9.Text = "To"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 25)
        Me.Label8.TabIndex = 194
        Me.Label8.Text = "From"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(348, 28)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "Normal Range - Male"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_MaleTo
        '
        Me.Txt_MaleTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_MaleTo.Location = New System.Drawing.Point(238, 70)
        Me.Txt_MaleTo.Name = "Txt_MaleTo"
        Me.Txt_MaleTo.Size = New System.Drawing.Size(113, 25)
        Me.Txt_MaleTo.TabIndex = 6
        Me.Txt_MaleTo.Text = "0"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(348, 28)
        Me.Label7.TabIndex = 191
        Me.Label7.Text = "Normal Range - Female"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_MaleFrom
        '
        Me.Txt_MaleFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_MaleFrom.Location = New System.Drawing.Point(70, 70)
        Me.Txt_MaleFrom.Name = "Txt_MaleFrom"
        Me.Txt_MaleFrom.Size = New System.Drawing.Size(113, 25)
        Me.Txt_MaleFrom.TabIndex = 5
        Me.Txt_MaleFrom.Text = "0"
        '
        'Txt_Unit
        '
        Me.Txt_Unit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Unit.Location = New System.Drawing.Point(265, 51)
        Me.Txt_Unit.Name = "Txt_Unit"
        Me.Txt_Unit.Size = New System.Drawing.Size(98, 25)
        Me.Txt_Unit.TabIndex = 1
        '
        'Txt_NormalRange
        '
        Me.Txt_NormalRange.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NormalRange.Location = New System.Drawing.Point(376, 20)
        Me.Txt_NormalRange.Multiline = True
        Me.Txt_NormalRange.Name = "Txt_NormalRange"
        Me.Txt_NormalRange.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_NormalRange.Size = New System.Drawing.Size(355, 164)
        Me.Txt_NormalRange.TabIndex = 4
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.BackColor = System.Drawing.Color.DimGray
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.White
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(265, 20)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(98, 28)
        Me.Lbl_Attrib3.TabIndex = 184
        Me.Lbl_Attrib3.Text = "Unit"
        Me.Lbl_Attrib3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.BackColor = System.Drawing.Color.DimGray
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.White
        Me.Lbl_Serial.Location = New System.Drawing.Point(15, 20)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(244, 28)
        Me.Lbl_Serial.TabIndex = 177
        Me.Lbl_Serial.Text = "Parameter Name"
        Me.Lbl_Serial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_ParamName
        '
        Me.Txt_ParamName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ParamName.Location = New System.Drawing.Point(15, 52)
        Me.Txt_ParamName.Name = "Txt_ParamName"
        Me.Txt_ParamName.Size = New System.Drawing.Size(244, 25)
        Me.Txt_ParamName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(55, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 19)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Item #"
        Me.Label1.Visible = False
        '
        'Frm_ItemsTestParamAddEdit3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(746, 196)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ItemsTestParamAddEdit3"
        Me.Text = "Frm_ItemsTestParamAddEdit3"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_Range.ResumeLayout(False)
        Me.Panel_Range.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Txt_ItemsTransId As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Lbl_ItemId As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Unit As System.Windows.Forms.TextBox
    Friend WithEvents Txt_NormalRange As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ParamName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Serial As System.Windows.Forms.Label
    Friend WithEvents Txt_AgeTo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_AgeFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cmb_AgeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_MaleTo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_MaleFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_FemaleTo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_FemaleFrom As System.Windows.Forms.TextBox
    Friend WithEvents Panel_Range As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Cmb_ResultType As System.Windows.Forms.ComboBox
End Class
