' Lets the user pick another MySQL database on the same server as a data source and works out how
' to renumber ids from it. The constructor builds an information_schema connection, which the
' schema drop-down opens on first use and leaves open. Const_id reads the local next free id,
' checks in information_schema that the chosen schema has the table, then reads the lowest id
' through conn_external. Const_id queries conn_infoschema, so the combo must have dropped down
' first or that connection is still closed.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_DataImport
    Inherits System.Windows.Forms.Form

    Private conn_infoschema As MySqlConnection
    ''' <summary>
    ''' Const_id queries this connection with an unqualified table name, so the name resolves in
    ''' whatever default database this connection uses.
    ''' </summary>
    Private conn_external As MySqlConnection

    Public Sub New()
        ' The information_schema connection is built by swapping the database name inside the
        ' shared connection string.
        conn_infoschema = New MySqlConnection(Replace(Common.myConnectionString, "retailer-basic", "information_schema")) 'build the connection instance
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            ' Disposing the information_schema connection also closes it if the drop-down left it
            ' open.
            If disposing AndAlso conn_infoschema IsNot Nothing Then
                conn_infoschema.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DataImport))
        Me.Cmd_DoImport = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmb_Schemas = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Tb_Main.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_DoImport
        '
        Me.Cmd_DoImport.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_DoImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_DoImport.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_DoImport.ForeColor = System.Drawing.Color.White
        Me.Cmd_DoImport.Location = New System.Drawing.Point(599, 50)
        Me.Cmd_DoImport.Name = "Cmd_DoImport"
        Me.Cmd_DoImport.Size = New System.Drawing.Size(173, 30)
        Me.Cmd_DoImport.TabIndex = 4
        Me.Cmd_DoImport.Text = "S t a r t   I m p o r t"
        Me.Cmd_DoImport.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(899, -1)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(63, 39)
        Me.Tb_Main.TabIndex = 12
        Me.Tb_Main.Text = "ToolStrip1"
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
        Me.tb_Close.Padding = New System.Windows.Forms.Padding(4)
        Me.tb_Close.Size = New System.Drawing.Size(57, 32)
        Me.tb_Close.Text = "&Close"
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(5, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 11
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(962, 34)
        Me.Lbl_FormCaption.TabIndex = 13066
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmb_Schemas
        '
        Me.Cmb_Schemas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Schemas.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Schemas.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Schemas.FormattingEnabled = True
        Me.Cmb_Schemas.Location = New System.Drawing.Point(72, 50)
        Me.Cmb_Schemas.Name = "Cmb_Schemas"
        Me.Cmb_Schemas.Size = New System.Drawing.Size(290, 26)
        Me.Cmb_Schemas.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(12, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 15)
        Me.Label1.TabIndex = 13068
        Me.Label1.Text = "Schemas"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(5, 92)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(955, 275)
        Me.TextBox1.TabIndex = 13069
        '
        'Frm_DataImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(962, 370)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Cmb_Schemas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmd_DoImport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_DataImport"
        Me.Text = "Closing Fiscal Year"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Cmd_DoImport As System.Windows.Forms.Button
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmb_Schemas As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Private Sub Cmb_Schemas_DropDown(sender As Object, e As EventArgs) Handles Cmb_Schemas.DropDown
        ' The connection stays open after the first drop-down and is reused later.
        If conn_infoschema.State = ConnectionState.Closed Then
            conn_infoschema.Open()
        End If

        Dim dsLoc As DataSet
        ' The system schemas and the application's own database are excluded, so only other
        ' databases can be picked as a source.
        dsLoc = Common.MyDataSetWithConn("select SCHEMATA.SCHEMA_NAME from SCHEMATA  where SCHEMATA.SCHEMA_NAME not in ('information_schema','mysql','performance_schema','retailer-basic')", "SCHEMATA", conn_infoschema)
        ' The query runs on every drop-down, so the list is rebuilt each time and picks up
        ' databases created while the form is open.
        Cmb_Schemas.DataSource = dsLoc.Tables(0)
        Cmb_Schemas.DisplayMember = "SCHEMA_NAME"
        Cmb_Schemas.ValueMember = "SCHEMA_NAME"
    End Sub

    Private Function Const_id(Table_Name As String, Id_Field As String) As Long
        ' Next free id in the local table. An empty table gives 1, because ifnull turns the
        ' missing max into 0.
        Dim dsResult As DataSet = Common.MyDataSet("select ifnull(max(" & Id_Field & "),0)+1 FROM " & Table_Name, Table_Name)

        ' Table names are matched inside the schema picked in the combo. Single quotes are doubled
        ' to keep the literal intact.
        Dim dsDBTableExistence As DataSet = Common.MyDataSetWithConn("select * from tables where table_schema='" & Replace(Cmb_Schemas.Text, "'", "''") & "' and table_name='" & Replace(Table_Name, "'", "''") & "'", "tables", conn_infoschema)
        Dim v_min_table As Long = 0
        ' If the chosen schema lacks this table, the minimum stays 0 and the offset is simply the
        ' next free id.
        If dsDBTableExistence.Tables(0).Rows.Count > 0 Then
            ' An aggregate without GROUP BY returns exactly one row even for an empty table, and
            ' ifnull turns its null minimum into 0.
            Dim dsMinTableArray As DataSet = Common.MyDataSetWithConn("select ifnull(min(" & Id_Field & "),0) from " & Table_Name, Table_Name, conn_external)
            ' The cell is an Object. The arithmetic in the return relies on Visual Basic
            ' converting it to a number at run time.
            v_min_table = dsMinTableArray.Tables(0).Rows(0)(0)
        End If

        ' Offset that shifts imported ids past existing ones. Example: local max 120 gives 121;
        ' external min 5 gives 116, so external id 5 becomes 121.
        Return dsResult.Tables(0).Rows(0)(0) - v_min_table
    End Function

End Class
