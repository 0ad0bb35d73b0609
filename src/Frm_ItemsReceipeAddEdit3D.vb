' Adds or edits one line of a recipe of the item shown in Frm_Items3, on either of two recipe tabs
' chosen by SourceReceipe. The header grid's current row supplies the recipe key. The line is
' written to the table named Receipe_TableName & "_d" and linked to that key. Picking an article
' reloads the unit list with that article's units. After the write, the values are copied into the
' detail grid and the row's last column is marked Edited or Inserted. SourceForm,
' Receipe_TableName, SourceReceipe and the caption must all be set before Load.
Imports MySql.Data.MySqlClient

''' <summary>
''' Recipe line (Frm_Items3, Grd_ReceipesD or Grd_Receipes2D) of the recipe selected above it: the article
''' used, its quantity and unit (one of that article's units) and order, in the table
''' Receipe_TableName & "_d". "Add New ..." inserts a row, "Edit ..." updates the current one.
''' </summary>
Public Class Frm_ItemsReceipeAddEdit3D
    Inherits System.Windows.Forms.Form

    Public SourceForm As Frm_Items3
    ''' <summary>
    ''' Base table name; "_d" is appended for the line table, and the result is joined directly into
    ''' the SQL text of the update and insert.
    ''' </summary>
    Public Receipe_TableName As String
    ''' <summary>
    ''' "R1" selects the first recipe tab, and any other value selects the second.
    ''' </summary>
    Public SourceReceipe As String

    ''' <summary>The recipe grids of the caller: "R1" the first recipe tab (Grd_ReceipesM/D), else the second.</summary>
    Private Function GridM() As DataGridView
        Return IIf(SourceReceipe = "R1", SourceForm.Grd_ReceipesM, SourceForm.Grd_Receipes2M)
    End Function

    ''' <summary>
    ''' Uses the same SourceReceipe test as GridM to pick the matching detail grid.
    ''' </summary>
    Private Function GridD() As DataGridView
        Return IIf(SourceReceipe = "R1", SourceForm.Grd_ReceipesD, SourceForm.Grd_Receipes2D)
    End Function

    Friend WithEvents SlcMultiCombo_Item As New slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_Qty As New System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Units As New System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Seq As New System.Windows.Forms.TextBox
    Friend WithEvents Tlp_Main As New System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Ok As New System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As New System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Tlp_Main.ColumnCount = 2
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.Tlp_Main.Height = 136
        Me.Tlp_Main.Name = "Tlp_Main"
        Dim Row As Integer = 0
        For Each pair As Object() In New Object()() {
            New Object() {"Article", SlcMultiCombo_Item, "SlcMultiCombo_Item"},
            New Object() {"Qty", Txt_Qty, "Txt_Qty"},
            New Object() {"Unit", Cmb_Units, "Cmb_Units"},
            New Object() {"Seq", Txt_Seq, "Txt_Seq"}}
            Dim Lbl As New System.Windows.Forms.Label With {.Text = pair(0), .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}
            Dim Ctl As System.Windows.Forms.Control = pair(1)
            Ctl.Name = pair(2)
            Ctl.Dock = System.Windows.Forms.DockStyle.Fill
            If TypeOf Ctl Is System.Windows.Forms.ComboBox Then CType(Ctl, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            If TypeOf Ctl Is System.Windows.Forms.DateTimePicker Then CType(Ctl, System.Windows.Forms.DateTimePicker).Format = System.Windows.Forms.DateTimePickerFormat.Custom : CType(Ctl, System.Windows.Forms.DateTimePicker).CustomFormat = "MMM dd, yyyy"
            Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
            Me.Tlp_Main.Controls.Add(Lbl, 0, Row)
            Me.Tlp_Main.Controls.Add(Ctl, 1, Row)
            Row += 1
        Next
        Me.Cmd_Ok.Text = "&Ok" : Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Location = New System.Drawing.Point(270, 146) : Me.Cmd_Ok.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.Text = "&Cancel" : Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Location = New System.Drawing.Point(360, 146) : Me.Cmd_Cancel.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.Cmd_Ok
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(450, 184)
        Me.Controls.Add(Me.Tlp_Main)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ItemsReceipeAddEdit3D"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_ItemsReceipeAddEdit3D_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Edit mode also needs a current detail row. Without one, the fields get the new-line
        ' defaults.
        If Me.Text.StartsWith("Edit") And GridD().CurrentCellAddress.Y >= 0 Then
            With GridD().Rows(GridD().CurrentCellAddress.Y)
                ' Cells 4 to 9 hold article id, article name, qty, unit id, unit name and seq;
                ' cell 8 is not read here.
                SlcMultiCombo_Item.MyId = .Cells(4).Value
                SlcMultiCombo_Item.MyText = .Cells(5).Value
                Txt_Qty.Text = MyConvertToDecimal(.Cells(6).Value)
                ' The unit list must be loaded for the article before ShowComboText can select the
                ' stored unit. The handler also selects the first unit, which the next line then
                ' replaces.
                SlcMultiCombo_Item_AfterSelectEvent()
                ShowComboText(Cmb_Units, .Cells(7).Value)
                Txt_Seq.Text = Convert.ToString(.Cells(9).Value)
            End With
        Else
            ' A new line defaults to qty 1 and to an order one past the detail rows; for example,
            ' 4 rows give 5.
            Txt_Qty.Text = 1
            Txt_Seq.Text = GridD().RowCount + 1
        End If
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' The item being edited is left out, so it can't be picked as one of its own articles.
        ' Otherwise the filter matches the name search of postable items in the caller's company
        ' and fiscal year.
        Dim cmd As New MySqlCommand("SELECT item_id as 'Id', item_name 'Name' FROM items WHERE ispostable=1 and item_id<>@item_id and companies_id=@companies_id and fiscalyear_id=@fiscalyear_id and item_name like @item_name order by item_name", conn)
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SourceForm.Txt_ItemId.Text))
        cmd.Parameters.AddWithValue("@companies_id", SourceForm.Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", SourceForm.Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@item_name", "%" & SlcMultiCombo_Item.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Item.Table = dt
        SlcMultiCombo_Item.DisplayMember = "Id"
        SlcMultiCombo_Item.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        ' Loads the chosen article's units in itemunit_id order and preselects the first one; an
        ' article without units leaves the list empty, which Ok rejects.
        FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where item_id=" & MyConvertToDecimal(SlcMultiCombo_Item.MyId) & " order by itemunit_id", "")
        If Cmb_Units.Items.Count > 0 Then Cmb_Units.SelectedIndex = 0
    End Sub

    Private Sub Txt_Qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Qty.KeyPress, Txt_Seq.KeyPress
        If Asc(e.KeyChar) <> 8 And "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        Dim GrdM As DataGridView = GridM()
        Dim Grd As DataGridView = GridD()
        ' Requires a selected recipe header row, a non-zero article id, a non-zero quantity and a
        ' numeric unit id.
        If GrdM.CurrentCellAddress.Y < 0 Or MyConvertToDecimal(SlcMultiCombo_Item.MyId) = 0 Or MyConvertToDecimal(Txt_Qty.Text) = 0 Or Not IsNumeric(Cmb_Units.SelectedValue) Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The header key comes from cell 0 of the current header row. It is bound only by the
        ' insert, so an edited line keeps its header.
        Dim M_Id As Long = GrdM.Rows(GrdM.CurrentCellAddress.Y).Cells(0).Value
        Dim Id As Long
        Dim RowNo As Integer
        Dim cmd As MySqlCommand
        If Me.Text.StartsWith("Edit") Then
            RowNo = Grd.CurrentCellAddress.Y
            Id = Grd.Rows(RowNo).Cells(0).Value
            cmd = New MySqlCommand("update " & Receipe_TableName & "_d set item_id=@item_id,qty=@qty,qty_unitid=@qty_unitid,seq_id=@seq_id where items_receiped_id=@id", conn)
        Else
            Id = NextAvailableID(Receipe_TableName & "_d", "items_receiped_id", "")
            ' The grid row is appended here, before the write, and filled once the write has run.
            RowNo = Grd.Rows.Add()
            cmd = New MySqlCommand("insert into " & Receipe_TableName & "_d (items_receiped_id,items_receipem_id,item_id,qty,qty_unitid,seq_id) values (@id,@m_id,@item_id,@qty,@qty_unitid,@seq_id)", conn)
        End If
        cmd.Parameters.AddWithValue("@id", Id)
        cmd.Parameters.AddWithValue("@m_id", M_Id)
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SlcMultiCombo_Item.MyId))
        cmd.Parameters.AddWithValue("@qty", MyConvertToDecimal(Txt_Qty.Text))
        cmd.Parameters.AddWithValue("@qty_unitid", Cmb_Units.SelectedValue)
        cmd.Parameters.AddWithValue("@seq_id", MyConvertToDecimal(Txt_Seq.Text))
        cmd.ExecuteNonQuery()
        ' Fills grid columns 0 to 9 in order: line id, header id, 0 and "" for columns 2 and 3,
        ' article id and name, qty, unit id and text, seq.
        Dim Values() As Object = {Id, M_Id, 0, "", MyConvertToDecimal(SlcMultiCombo_Item.MyId), SlcMultiCombo_Item.MyText, MyConvertToDecimal(Txt_Qty.Text), Cmb_Units.SelectedValue, Cmb_Units.Text, MyConvertToDecimal(Txt_Seq.Text)}
        For i As Integer = 0 To Values.Length - 1
            Grd.Rows(RowNo).Cells(i).Value = Values(i)
        Next
        ' The grid's last column records how the row changed: Edited for the Edit caption,
        ' Inserted otherwise.
        Grd.Rows(RowNo).Cells(Grd.ColumnCount - 1).Value = IIf(Me.Text.StartsWith("Edit"), Detail_EditStatus.Edited, Detail_EditStatus.Inserted)
        Me.Close()
    End Sub
End Class
