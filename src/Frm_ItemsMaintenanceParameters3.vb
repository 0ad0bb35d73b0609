' Adds or edits one maintenance parameter of the item shown in Frm_Items3. Load puts the three
' status codes into the combo, then either copies the grid's current row (Edit caption) or sets
' defaults. Ok requires a parameter name and writes the row, spreading the single chosen status
' over three 0/1 columns. SourceForm and the caption must be set before Load runs.
Imports MySql.Data.MySqlClient

''' <summary>
''' Maintenance parameter of an item (Frm_Items3, Grd_MaintenanceParameters): the parameter, its
''' status (C, R or X, stored in Status_C/Status_R/Status_X), unit and order, in
''' items_maintenanceparam. "Add New ..." inserts a row, "Edit ..." updates the current one; the
''' caller reloads the item.
''' </summary>
Public Class Frm_ItemsMaintenanceParameters3
    Inherits System.Windows.Forms.Form

    Public SourceForm As Frm_Items3

    Friend WithEvents Txt_Parameter As New System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Status As New System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Unit As New System.Windows.Forms.TextBox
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
            New Object() {"Parameter", Txt_Parameter, "Txt_Parameter"},
            New Object() {"Status", Cmb_Status, "Cmb_Status"},
            New Object() {"Unit", Txt_Unit, "Txt_Unit"},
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
        Me.Name = "Frm_ItemsMaintenanceParameters3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_ItemsMaintenanceParameters3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The count check keeps C, R and X from being added a second time if Load runs again on
        ' the same instance.
        If Cmb_Status.Items.Count = 0 Then Cmb_Status.Items.AddRange(New Object() {"C", "R", "X"})
        If Me.Text.StartsWith("Edit") Then
            ' Cells 1 to 4 hold parameter, status, unit and seq. Assigning Text to the drop-down
            ' list picks the matching status code.
            With SourceForm.Grd_MaintenanceParameters.Rows(SourceForm.Grd_MaintenanceParameters.CurrentCellAddress.Y)
                Txt_Parameter.Text = Convert.ToString(.Cells(1).Value)
                Cmb_Status.Text = Convert.ToString(.Cells(2).Value)
                Txt_Unit.Text = Convert.ToString(.Cells(3).Value)
                Txt_Seq.Text = Convert.ToString(.Cells(4).Value)
            End With
        Else
            Cmb_Status.SelectedIndex = 0
            ' A new parameter defaults to status C (the first code) and to an order one past the
            ' current grid rows.
            Txt_Seq.Text = SourceForm.Grd_MaintenanceParameters.RowCount + 1
        End If
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Only the parameter name is required; the unit may be blank, and seq goes through
        ' MyConvertToDecimal.
        If Trim(Txt_Parameter.Text) = "" Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Id As Long
        Dim cmd As MySqlCommand
        If Me.Text.StartsWith("Edit") Then
            ' The key comes from cell 0 of the grid's current row, and the update leaves item_id
            ' as stored.
            Id = SourceForm.Grd_MaintenanceParameters.Rows(SourceForm.Grd_MaintenanceParameters.CurrentCellAddress.Y).Cells(0).Value
            cmd = New MySqlCommand("update items_maintenanceparam set Parameter=@Parameter,Status_C=@Status_C,Status_R=@Status_R,Status_X=@Status_X,Unit=@Unit,seq_id=@seq_id where items_MaintenanceParam_id=@id", conn)
        Else
            Id = NextAvailableID("items_maintenanceparam", "items_MaintenanceParam_id", "")
            cmd = New MySqlCommand("insert into items_maintenanceparam (items_MaintenanceParam_id,item_id,Parameter,Status_C,Status_R,Status_X,Unit,seq_id) values (@id,@item_id,@Parameter,@Status_C,@Status_R,@Status_X,@Unit,@seq_id)", conn)
        End If
        cmd.Parameters.AddWithValue("@id", Id)
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SourceForm.Txt_ItemId.Text))
        cmd.Parameters.AddWithValue("@Parameter", Txt_Parameter.Text)
        ' Exactly one of the three flags is 1 for a C, R or X status; for example, R writes 0, 1,
        ' 0.
        cmd.Parameters.AddWithValue("@Status_C", IIf(Cmb_Status.Text = "C", 1, 0))
        cmd.Parameters.AddWithValue("@Status_R", IIf(Cmb_Status.Text = "R", 1, 0))
        cmd.Parameters.AddWithValue("@Status_X", IIf(Cmb_Status.Text = "X", 1, 0))
        cmd.Parameters.AddWithValue("@Unit", Txt_Unit.Text)
        cmd.Parameters.AddWithValue("@seq_id", MyConvertToDecimal(Txt_Seq.Text))
        cmd.ExecuteNonQuery()
        Me.Close()
    End Sub
End Class
