' Adds or edits one process mapping of the item shown in Frm_Items2: that item is the target, and
' the item picked here is the source. Load shows the mapping id, read from the grid in Edit mode
' or reserved through NextAvailableID for a new line, and selects the process type. The item
' picker reloads its list from the database each time it drops down. Ok writes items_internalmap
' and then copies the same values into the caller's grid, appending a row for a new mapping.
Imports MySql.Data.MySqlClient

''' <summary>
''' Process mapping line of an item (Frm_Items2, Grd_ProcessMapping): the source item that the
''' shown (target) item is made from, and the process (Oil, Tin, Plastic). The line is written to
''' items_internalmap at once, as the screen's delete removes it at once; "Edit ..." changes the
''' grid's current line.
''' </summary>
Public Class Frm_ItemsProcessMappingAddEdit
    Inherits System.Windows.Forms.Form

    Public SourceForm As Frm_Items2

    Friend WithEvents Lbl_MapId As New System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Item As New slcMultiCombo.slcMultiCombo
    Friend WithEvents Cmb_ProcessType As New System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_Main As New System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Ok As New System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As New System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Tlp_Main.ColumnCount = 2
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.Tlp_Main.Height = 100
        Me.Tlp_Main.Name = "Tlp_Main"
        Dim Row As Integer = 0
        For Each pair As Object() In New Object()() {
            New Object() {"Mapping #", Lbl_MapId, "Lbl_MapId"},
            New Object() {"Source Item", SlcMultiCombo_Item, "SlcMultiCombo_Item"},
            New Object() {"Process Type", Cmb_ProcessType, "Cmb_ProcessType"}}
            Dim Lbl As New System.Windows.Forms.Label With {.Text = pair(0), .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}
            Dim Ctl As System.Windows.Forms.Control = pair(1)
            Ctl.Name = pair(2)
            Ctl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
            Me.Tlp_Main.Controls.Add(Lbl, 0, Row)
            Me.Tlp_Main.Controls.Add(Ctl, 1, Row)
            Row += 1
        Next
        Me.Cmb_ProcessType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ProcessType.Items.AddRange(New Object() {"Oil", "Tin", "Plastic"})
        Me.Cmd_Ok.Text = "&Ok" : Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Location = New System.Drawing.Point(220, 110) : Me.Cmd_Ok.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.Text = "&Cancel" : Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Location = New System.Drawing.Point(310, 110) : Me.Cmd_Cancel.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.Cmd_Ok
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(400, 148)
        Me.Controls.Add(Me.Tlp_Main)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ItemsProcessMappingAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_ItemsProcessMappingAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.Text.StartsWith("Edit") Then
            With SourceForm.Grd_ProcessMapping.Rows(SourceForm.Grd_ProcessMapping.CurrentCellAddress.Y)
                ' Grid columns are 0 mapping id, 1 source item id, 2 source item name, 3 process
                ' type id and 4 process type text; Ok writes them back in the same order.
                Lbl_MapId.Text = .Cells(0).Value
                SlcMultiCombo_Item.MyId = .Cells(1).Value
                SlcMultiCombo_Item.MyText = .Cells(2).Value
                ' Process type ids are one-based and follow the list order 1 Oil, 2 Tin, 3
                ' Plastic; for example, a stored 2 selects index 1, "Tin".
                Cmb_ProcessType.SelectedIndex = MyConvertToDecimal(.Cells(3).Value) - 1
            End With
        Else
            ' The new key is taken at load and shown in the label, and Ok writes whatever the
            ' label then holds.
            Lbl_MapId.Text = NextAvailableID("items_internalmap", "ItemsInternalMap_Id", "")
            Cmb_ProcessType.SelectedIndex = 0
        End If
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Candidates are postable items of the caller's company and fiscal year whose name
        ' contains the typed text anywhere. For example, "pal" matches any name holding "pal".
        Dim cmd As New MySqlCommand("SELECT item_id as 'Id', item_name 'Name' FROM items WHERE ispostable=1 and companies_id=@companies_id and fiscalyear_id=@fiscalyear_id and item_name like @item_name order by item_name", conn)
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

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' A source item with a non-zero id and a chosen process type are both required.
        If MyConvertToDecimal(SlcMultiCombo_Item.MyId) = 0 Or Cmb_ProcessType.SelectedIndex < 0 Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Edit As Boolean = Me.Text.StartsWith("Edit")
        ' Edit changes only the source item and the process type. The target item stays as it was
        ' when the row was inserted.
        Dim cmd As New MySqlCommand(IIf(Edit, "update items_internalmap set source_itemid=@source_itemid, ProcessType_Id=@ProcessType_Id where ItemsInternalMap_Id=@id",
                                          "insert into items_internalmap (ItemsInternalMap_Id, source_itemid, target_itemid, ProcessType_Id) values (@id, @source_itemid, @target_itemid, @ProcessType_Id)"), conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Lbl_MapId.Text))
        cmd.Parameters.AddWithValue("@source_itemid", MyConvertToDecimal(SlcMultiCombo_Item.MyId))
        cmd.Parameters.AddWithValue("@target_itemid", MyConvertToDecimal(SourceForm.Txt_ItemId.Text))
        cmd.Parameters.AddWithValue("@ProcessType_Id", Cmb_ProcessType.SelectedIndex + 1)
        cmd.ExecuteNonQuery()
        Dim Grd As DataGridView = SourceForm.Grd_ProcessMapping
        ' Edit overwrites the grid's current row. A new mapping appends a row, and Rows.Add
        ' returns that row's index.
        Dim RowNo As Integer = IIf(Edit, Grd.CurrentCellAddress.Y, Grd.Rows.Add())
        With Grd.Rows(RowNo)
            .Cells(0).Value = MyConvertToDecimal(Lbl_MapId.Text)
            .Cells(1).Value = MyConvertToDecimal(SlcMultiCombo_Item.MyId)
            .Cells(2).Value = SlcMultiCombo_Item.MyText
            .Cells(3).Value = Cmb_ProcessType.SelectedIndex + 1
            .Cells(4).Value = Cmb_ProcessType.Text
        End With
        Me.Close()
    End Sub
End Class
