<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Connect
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
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Password As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Txt_Password = New System.Windows.Forms.TextBox()
        Me.Txt_Database = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_Server = New System.Windows.Forms.TextBox()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.Radio_CloudServer1 = New System.Windows.Forms.RadioButton()
        Me.Radio_LocalServer = New System.Windows.Forms.RadioButton()
        Me.Radio_CloudServer2 = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.Location = New System.Drawing.Point(524, 60)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(220, 23)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "&User name"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UsernameLabel.Visible = False
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.Location = New System.Drawing.Point(523, 103)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PasswordLabel.Visible = False
        '
        'Txt_Id
        '
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(526, 80)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(220, 20)
        Me.Txt_Id.TabIndex = 1
        Me.Txt_Id.Text = "dornemex"
        Me.Txt_Id.Visible = False
        '
        'Txt_Password
        '
        Me.Txt_Password.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Password.Location = New System.Drawing.Point(525, 123)
        Me.Txt_Password.Name = "Txt_Password"
        Me.Txt_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Txt_Password.Size = New System.Drawing.Size(220, 20)
        Me.Txt_Password.TabIndex = 2
        Me.Txt_Password.Text = "YOUR_DB_PASSWORD"
        Me.Txt_Password.Visible = False
        '
        'Txt_Database
        '
        Me.Txt_Database.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Database.Location = New System.Drawing.Point(527, 44)
        Me.Txt_Database.Name = "Txt_Database"
        Me.Txt_Database.Size = New System.Drawing.Size(220, 20)
        Me.Txt_Database.TabIndex = 8
        Me.Txt_Database.Text = "retailer-basic"
        Me.Txt_Database.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(525, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 23)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Database"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'Txt_Server
        '
        Me.Txt_Server.BackColor = System.Drawing.Color.SteelBlue
        Me.Txt_Server.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_Server.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Server.ForeColor = System.Drawing.Color.White
        Me.Txt_Server.Location = New System.Drawing.Point(3, 198)
        Me.Txt_Server.Name = "Txt_Server"
        Me.Txt_Server.Size = New System.Drawing.Size(275, 22)
        Me.Txt_Server.TabIndex = 12
        Me.Txt_Server.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.SteelBlue
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cancel.ForeColor = System.Drawing.Color.White
        Me.Cancel.Location = New System.Drawing.Point(145, 231)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(109, 28)
        Me.Cancel.TabIndex = 14
        Me.Cancel.Text = "&Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.Orange
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.OK.ForeColor = System.Drawing.Color.White
        Me.OK.Location = New System.Drawing.Point(30, 231)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(109, 28)
        Me.OK.TabIndex = 13
        Me.OK.Text = "&OK"
        Me.OK.UseVisualStyleBackColor = False
        '
        'Radio_CloudServer1
        '
        Me.Radio_CloudServer1.AutoSize = True
        Me.Radio_CloudServer1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_CloudServer1.Location = New System.Drawing.Point(350, 20)
        Me.Radio_CloudServer1.Name = "Radio_CloudServer1"
        Me.Radio_CloudServer1.Size = New System.Drawing.Size(202, 25)
        Me.Radio_CloudServer1.TabIndex = 9
        Me.Radio_CloudServer1.Text = "DORNEMEX.Net Cloud Server (1)"
        Me.Radio_CloudServer1.UseVisualStyleBackColor = True
        Me.Radio_CloudServer1.Visible = False
        '
        'Radio_LocalServer
        '
        Me.Radio_LocalServer.AutoSize = True
        Me.Radio_LocalServer.Checked = True
        Me.Radio_LocalServer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_LocalServer.Location = New System.Drawing.Point(350, 79)
        Me.Radio_LocalServer.Name = "Radio_LocalServer"
        Me.Radio_LocalServer.Size = New System.Drawing.Size(113, 25)
        Me.Radio_LocalServer.TabIndex = 11
        Me.Radio_LocalServer.Text = "Local Server"
        Me.Radio_LocalServer.UseVisualStyleBackColor = True
        '
        'Radio_CloudServer2
        '
        Me.Radio_CloudServer2.AutoSize = True
        Me.Radio_CloudServer2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_CloudServer2.Location = New System.Drawing.Point(350, 48)
        Me.Radio_CloudServer2.Name = "Radio_CloudServer2"
        Me.Radio_CloudServer2.Size = New System.Drawing.Size(202, 25)
        Me.Radio_CloudServer2.TabIndex = 10
        Me.Radio_CloudServer2.Text = "DORNEMEX.Net Cloud Server (2)"
        Me.Radio_CloudServer2.UseVisualStyleBackColor = True
        Me.Radio_CloudServer2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.DORNEMEX.My.Resources.Resources.download
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(275, 183)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Frm_Connect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(282, 271)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Radio_CloudServer2)
        Me.Controls.Add(Me.Radio_LocalServer)
        Me.Controls.Add(Me.Radio_CloudServer1)
        Me.Controls.Add(Me.Txt_Server)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Txt_Database)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_Password)
        Me.Controls.Add(Me.Txt_Id)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Connect"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connect to Server"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txt_Database As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Txt_Server As System.Windows.Forms.TextBox
    Friend WithEvents Radio_CloudServer1 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_LocalServer As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_CloudServer2 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
