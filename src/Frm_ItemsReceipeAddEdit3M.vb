' Adds or edits one recipe header, writing it to the database at once and then copying the same
' values into the caller's recipe grid. The caller sets the three public fields and a window title
' before showing the form, since Load and Ok read them. Ok checks quantity and unit, runs an
' update or an insert, then fills the grid row cell by cell and marks its status.
Imports MySql.Data.MySqlClient

''' <summary>
''' Recipe header of an item (Frm_Items3, Grd_ReceipesM or Grd_Receipes2M): quantity made, its unit (one of the
''' item's units) and validity, in the table Receipe_TableName & "_m". "Add New ..." inserts a
''' row, "Edit ..." updates the current one; the grid row follows.
''' </summary>
Public Class Frm_ItemsReceipeAddEdit3M
    Inherits System.Windows.Forms.Form

    Public SourceForm As Frm_Items3
    ''' <summary>
    ''' Joined into the SQL with "_m" appended, so a value of "abc" targets table abc_m.
    ''' </summary>
    Public Receipe_TableName As String
    Public SourceReceipe As String

    ''' <summary>The recipe grids of the caller: "R1" the first recipe tab (Grd_ReceipesM/D), else the second.</summary>
    Private Function GridM() As DataGridView
        ' IIf evaluates both branches, so both grids are read on every call.
        Return IIf(SourceReceipe = "R1", SourceForm.Grd_ReceipesM, SourceForm.Grd_Receipes2M)
    End Function

    Friend WithEvents Txt_Qty As New System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Units As New System.Windows.Forms.ComboBox
    Friend WithEvents Dt_From As New System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_To As New System.Windows.Forms.DateTimePicker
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
            New Object() {"Qty", Txt_Qty, "Txt_Qty"},
            New Object() {"Unit", Cmb_Units, "Cmb_Units"},
            New Object() {"Valid from", Dt_From, "Dt_From"},
            New Object() {"Valid upto", Dt_To, "Dt_To"}}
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
        Me.Name = "Frm_ItemsReceipeAddEdit3M"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_ItemsReceipeAddEdit3M_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where item_id=" & MyConvertToDecimal(SourceForm.Txt_ItemId.Text) & " order by itemunit_id", "")
        If Me.Text.StartsWith("Edit") Then
            ' Edit mode needs a current cell in the grid; with none, CurrentCellAddress.Y is -1
            ' and Rows(-1) throws. Cells 1 to 4 hold from, to, qty and unit id, the order Ok
            ' writes them in.
            With GridM().Rows(GridM().CurrentCellAddress.Y)
                If IsDate(.Cells(1).Value) Then Dt_From.Value = CDate(.Cells(1).Value)
                If IsDate(.Cells(2).Value) Then Dt_To.Value = CDate(.Cells(2).Value)
                Txt_Qty.Text = MyConvertToDecimal(.Cells(3).Value)
                ShowComboText(Cmb_Units, .Cells(4).Value)
            End With
        Else
            ' Units are ordered by itemunit_id, so a new recipe starts on the item's lowest-id
            ' unit; an item with no units leaves nothing selected and Ok refuses.
            If Cmb_Units.Items.Count > 0 Then Cmb_Units.SelectedIndex = 0
            Txt_Qty.Text = 1
            Dt_From.Value = Today
            Dt_To.Value = New Date(2030, 12, 31)
        End If
    End Sub

    Private Sub Txt_Qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Qty.KeyPress
        ' Besides backspace (code 8) only digits and dots pass, so a minus sign cannot be typed;
        ' pasted text is not filtered.
        If Asc(e.KeyChar) <> 8 And "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Or evaluates both sides; a zero quantity or a unit without a numeric id stops here
        ' before anything is written.
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Or Not IsNumeric(Cmb_Units.SelectedValue) Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Grd As DataGridView = GridM()
        Dim Id As Long
        Dim RowNo As Integer
        Dim cmd As MySqlCommand
        If Me.Text.StartsWith("Edit") Then
            RowNo = Grd.CurrentCellAddress.Y
            Id = Grd.Rows(RowNo).Cells(0).Value
            cmd = New MySqlCommand("update " & Receipe_TableName & "_m set valid_from=@valid_from,valid_to=@valid_to,qty=@qty,qty_unitid=@qty_unitid where items_receipem_id=@id", conn)
        Else
            ' In add mode a new id is taken and a blank grid row appended before the insert, and
            ' the insert and cell 0 both use that id.
            Id = NextAvailableID(Receipe_TableName & "_m", "items_receipem_id", "")
            RowNo = Grd.Rows.Add()
            cmd = New MySqlCommand("insert into " & Receipe_TableName & "_m (items_receipem_id,item_id,valid_from,valid_to,qty,qty_unitid) values (@id,@item_id,@valid_from,@valid_to,@qty,@qty_unitid)", conn)
        End If
        cmd.Parameters.AddWithValue("@id", Id)
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SourceForm.Txt_ItemId.Text))
        cmd.Parameters.AddWithValue("@valid_from", MySqlDateTime(Dt_From.Value.Date))
        cmd.Parameters.AddWithValue("@valid_to", MySqlDateTime(Dt_To.Value.Date))
        cmd.Parameters.AddWithValue("@qty", MyConvertToDecimal(Txt_Qty.Text))
        cmd.Parameters.AddWithValue("@qty_unitid", Cmb_Units.SelectedValue)
        cmd.ExecuteNonQuery()
        ' The order fixes the grid layout: id, valid from, valid to, qty, unit id, unit name, and
        ' the row index itself in cell 6.
        Dim Values() As Object = {Id, MySqlDateTime(Dt_From.Value.Date), MySqlDateTime(Dt_To.Value.Date), MyConvertToDecimal(Txt_Qty.Text), Cmb_Units.SelectedValue, Cmb_Units.Text, RowNo}
        For i As Integer = 0 To Values.Length - 1
            Grd.Rows(RowNo).Cells(i).Value = Values(i)
        Next
        ' The status sits in the last column, apart from the seven value cells only when the grid
        ' has at least eight columns.
        Grd.Rows(RowNo).Cells(Grd.ColumnCount - 1).Value = IIf(Me.Text.StartsWith("Edit"), Detail_EditStatus.Edited, Detail_EditStatus.Inserted)
        Me.Close()
    End Sub
End Class
