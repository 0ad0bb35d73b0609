<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mdiMain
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mdiMain))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Grd_OpenForms = New System.Windows.Forms.DataGridView()
        Me.Cmd_Minimize = New System.Windows.Forms.Button()
        Me.Lbl_AppName = New System.Windows.Forms.Label()
        Me.Cmd_Quit = New System.Windows.Forms.Button()
        Me.Cmd_ReConnect = New System.Windows.Forms.Button()
        Me.Tvw_Menu = New System.Windows.Forms.TreeView()
        Me.Lst_Alerts = New System.Windows.Forms.ListBox()
        Me.Pic_Menu = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer_BackupPing = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_UserPing = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Grd_OpenForms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Menu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.AliceBlue
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Grd_OpenForms, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Minimize, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_AppName, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_Quit, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ReConnect, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Tvw_Menu, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Lst_Alerts, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(220, 531)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'Grd_OpenForms
        '
        Me.Grd_OpenForms.AllowUserToAddRows = False
        Me.Grd_OpenForms.AllowUserToDeleteRows = False
        Me.Grd_OpenForms.AllowUserToResizeColumns = False
        Me.Grd_OpenForms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Grd_OpenForms.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_OpenForms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OpenForms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_OpenForms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_OpenForms.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_OpenForms.GridColor = System.Drawing.Color.White
        Me.Grd_OpenForms.Location = New System.Drawing.Point(3, 272)
        Me.Grd_OpenForms.MultiSelect = False
        Me.Grd_OpenForms.Name = "Grd_OpenForms"
        Me.Grd_OpenForms.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OpenForms.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_OpenForms.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_OpenForms.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grd_OpenForms.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_OpenForms.ShowCellErrors = False
        Me.Grd_OpenForms.ShowEditingIcon = False
        Me.Grd_OpenForms.ShowRowErrors = False
        Me.Grd_OpenForms.Size = New System.Drawing.Size(214, 72)
        Me.Grd_OpenForms.TabIndex = 18
        '
        'Cmd_Minimize
        '
        Me.Cmd_Minimize.BackColor = System.Drawing.Color.LightCoral
        Me.Cmd_Minimize.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Minimize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_Minimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Minimize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Minimize.ForeColor = System.Drawing.Color.White
        Me.Cmd_Minimize.Location = New System.Drawing.Point(3, 428)
        Me.Cmd_Minimize.Name = "Cmd_Minimize"
        Me.Cmd_Minimize.Size = New System.Drawing.Size(214, 29)
        Me.Cmd_Minimize.TabIndex = 13057
        Me.Cmd_Minimize.Text = "Minimi&ze"
        Me.Cmd_Minimize.UseVisualStyleBackColor = False
        '
        'Lbl_AppName
        '
        Me.Lbl_AppName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_AppName.AutoSize = True
        Me.Lbl_AppName.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_AppName.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Lbl_AppName.Location = New System.Drawing.Point(59, 5)
        Me.Lbl_AppName.Name = "Lbl_AppName"
        Me.Lbl_AppName.Size = New System.Drawing.Size(102, 25)
        Me.Lbl_AppName.TabIndex = 13056
        Me.Lbl_AppName.Text = "BELRALIX"
        Me.Lbl_AppName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_Quit
        '
        Me.Cmd_Quit.BackColor = System.Drawing.Color.OrangeRed
        Me.Cmd_Quit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Quit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Quit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Quit.ForeColor = System.Drawing.Color.White
        Me.Cmd_Quit.Location = New System.Drawing.Point(3, 498)
        Me.Cmd_Quit.Name = "Cmd_Quit"
        Me.Cmd_Quit.Size = New System.Drawing.Size(214, 30)
        Me.Cmd_Quit.TabIndex = 17
        Me.Cmd_Quit.Text = "&Quit"
        Me.Cmd_Quit.UseVisualStyleBackColor = False
        '
        'Cmd_ReConnect
        '
        Me.Cmd_ReConnect.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Cmd_ReConnect.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_ReConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_ReConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ReConnect.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ReConnect.ForeColor = System.Drawing.Color.White
        Me.Cmd_ReConnect.Location = New System.Drawing.Point(3, 463)
        Me.Cmd_ReConnect.Name = "Cmd_ReConnect"
        Me.Cmd_ReConnect.Size = New System.Drawing.Size(214, 29)
        Me.Cmd_ReConnect.TabIndex = 16
        Me.Cmd_ReConnect.Text = "Re-connect Server"
        Me.Cmd_ReConnect.UseVisualStyleBackColor = False
        '
        'Tvw_Menu
        '
        Me.Tvw_Menu.BackColor = System.Drawing.Color.White
        Me.Tvw_Menu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tvw_Menu.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_Menu.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_Menu.LineColor = System.Drawing.Color.OrangeRed
        Me.Tvw_Menu.Location = New System.Drawing.Point(3, 38)
        Me.Tvw_Menu.Name = "Tvw_Menu"
        Me.Tvw_Menu.Size = New System.Drawing.Size(214, 228)
        Me.Tvw_Menu.TabIndex = 12
        '
        'Lst_Alerts
        '
        Me.Lst_Alerts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Alerts.ForeColor = System.Drawing.Color.Black
        Me.Lst_Alerts.FormattingEnabled = True
        Me.Lst_Alerts.Location = New System.Drawing.Point(3, 350)
        Me.Lst_Alerts.Name = "Lst_Alerts"
        Me.Lst_Alerts.Size = New System.Drawing.Size(214, 69)
        Me.Lst_Alerts.TabIndex = 13058
        '
        'Pic_Menu
        '
        Me.Pic_Menu.Location = New System.Drawing.Point(293, 67)
        Me.Pic_Menu.Name = "Pic_Menu"
        Me.Pic_Menu.Size = New System.Drawing.Size(100, 100)
        Me.Pic_Menu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Menu.TabIndex = 14
        Me.Pic_Menu.TabStop = False
        Me.Pic_Menu.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Location = New System.Drawing.Point(5, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(226, 537)
        Me.Panel1.TabIndex = 16
        Me.Panel1.Visible = False
        '
        'Timer_BackupPing
        '
        Me.Timer_BackupPing.Interval = 60000
        '
        'Timer_UserPing
        '
        Me.Timer_UserPing.Interval = 10000
        '
        'mdiMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(977, 552)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pic_Menu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "mdiMain"
        Me.Text = "The Retailer.Net - Basic"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.Grd_OpenForms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Menu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_ReConnect As System.Windows.Forms.Button
    Friend WithEvents Tvw_Menu As System.Windows.Forms.TreeView
    Friend WithEvents Pic_Menu As System.Windows.Forms.PictureBox
    Friend WithEvents Cmd_Quit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_AppName As System.Windows.Forms.Label
    Friend WithEvents Cmd_Minimize As System.Windows.Forms.Button
    Friend WithEvents Grd_OpenForms As System.Windows.Forms.DataGridView
    Friend WithEvents Timer_BackupPing As System.Windows.Forms.Timer
    Friend WithEvents Lst_Alerts As System.Windows.Forms.ListBox
    Friend WithEvents Timer_UserPing As System.Windows.Forms.Timer

End Class
