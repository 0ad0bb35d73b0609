' Fills one scheme line of the caller's Grd_Scheme; unlike the recipe dialog it writes nothing to
' the database and only sets grid cells and an edit status. In add mode Load fills both unit lists
' and sets defaults; in edit mode Load stops after the add-or-deduct list and leaves every other
' value to the caller. The free-of-cost item box queries items each time it drops down, and Ok
' copies the controls into fixed cell positions of the new or current row.
Imports MySql.Data.MySqlClient

''' <summary>
''' Scheme line of an item (Frm_Items3, Grd_Scheme): base quantity and unit, the free-of-cost item
''' with its quantity and unit, add quantity or deduct value, trade offer, validity, remarks and
''' order. The line lives in the grid as the screen's other detail lines do; "Edit ..." gets its
''' values from the caller.
''' </summary>
Public Class Frm_ItemsSchemeAddEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before showing, because Load, the item lookup and Ok all read the caller's
    ''' controls through it.
    ''' </summary>
    Public SourceForm As Frm_Items3

    Friend WithEvents Lbl_ItemId As New System.Windows.Forms.Label
    Friend WithEvents Txt_ItemsSchemeId As New System.Windows.Forms.TextBox
    Friend WithEvents Txt_Qty As New System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Units As New System.Windows.Forms.ComboBox
    Friend WithEvents SlcMultiCombo_Item As New slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_FocQty As New System.Windows.Forms.TextBox
    Friend WithEvents Cmb_FocUnits As New System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_AddQtyDeductVal As New System.Windows.Forms.ComboBox
    Friend WithEvents Txt_TradeOffer As New System.Windows.Forms.TextBox
    Friend WithEvents Dt_From As New System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_To As New System.Windows.Forms.DateTimePicker
    Friend WithEvents Txt_Remarks As New System.Windows.Forms.TextBox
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
        Me.Tlp_Main.Height = 424
        Me.Tlp_Main.Name = "Tlp_Main"
        Dim Row As Integer = 0
        For Each pair As Object() In New Object()() {
            New Object() {"Item Id", Lbl_ItemId, "Lbl_ItemId"},
            New Object() {"Scheme #", Txt_ItemsSchemeId, "Txt_ItemsSchemeId"},
            New Object() {"Base Item's Qty", Txt_Qty, "Txt_Qty"},
            New Object() {"Unit", Cmb_Units, "Cmb_Units"},
            New Object() {"Foc Item", SlcMultiCombo_Item, "SlcMultiCombo_Item"},
            New Object() {"Foc Qty", Txt_FocQty, "Txt_FocQty"},
            New Object() {"Foc Unit", Cmb_FocUnits, "Cmb_FocUnits"},
            New Object() {"Add Qty / Deduct Value", Cmb_AddQtyDeductVal, "Cmb_AddQtyDeductVal"},
            New Object() {"Trade Offer", Txt_TradeOffer, "Txt_TradeOffer"},
            New Object() {"Valid from", Dt_From, "Dt_From"},
            New Object() {"Valid upto", Dt_To, "Dt_To"},
            New Object() {"Remarks", Txt_Remarks, "Txt_Remarks"},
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
        Me.Cmd_Ok.Location = New System.Drawing.Point(270, 434) : Me.Cmd_Ok.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.Text = "&Cancel" : Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Location = New System.Drawing.Point(360, 434) : Me.Cmd_Cancel.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.Cmd_Ok
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(450, 472)
        Me.Controls.Add(Me.Tlp_Main)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ItemsSchemeAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_ItemsSchemeAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Guarded so a list the caller has already filled is not doubled; index 0 is "Add
        ' Quantity", the add-mode default.
        If Cmb_AddQtyDeductVal.Items.Count = 0 Then Cmb_AddQtyDeductVal.Items.AddRange(New Object() {"Add Quantity", "Deduct Value"})
        If Me.Text.StartsWith("Edit") Then Exit Sub
        Lbl_ItemId.Text = SourceForm.Txt_ItemId.Text
        ' A new line starts with scheme id 0, which Ok copies into cell 0.
        Txt_ItemsSchemeId.Text = 0
        ' Both lists come from the whole units table, not from the item's own units.
        FillComboBox(Cmb_Units, "units", "units.unit_id", "units.unit_name", "", "")
        FillComboBox(Cmb_FocUnits, "units", "units.unit_id", "units.unit_name", "", "")
        If Cmb_Units.Items.Count > 0 Then Cmb_Units.SelectedIndex = 0
        If Cmb_FocUnits.Items.Count > 0 Then Cmb_FocUnits.SelectedIndex = 0
        Cmb_AddQtyDeductVal.SelectedIndex = 0
        Txt_Qty.Text = 0 : Txt_FocQty.Text = 0 : Txt_TradeOffer.Text = 0
        Dt_From.Value = Today
        Dt_To.Value = New Date(2030, 12, 31)
        ' Proposes the position after the existing rows, so a grid with three rows gives 4.
        Txt_Seq.Text = SourceForm.Grd_Scheme.RowCount + 1
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Offers only postable items of the caller's company and fiscal year whose name contains
        ' the typed text, sorted by name; typing "salt" searches "%salt%".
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

    Private Sub Txt_Qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Qty.KeyPress, Txt_FocQty.KeyPress, Txt_TradeOffer.KeyPress, Txt_Seq.KeyPress
        ' Shared by four boxes, so Seq also accepts a dot; besides backspace only digits and dots
        ' pass.
        If Asc(e.KeyChar) <> 8 And "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Only base quantity and unit are checked; the free-of-cost item, its quantity and its
        ' unit may be left empty or zero.
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Or Not IsNumeric(Cmb_Units.SelectedValue) Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Cells 0 to 3, 10 to 14 and 21 to 27 are written here; cells 4 to 9 and 15 to 20 are not
        ' touched by this form.
        Dim Grd As DataGridView = SourceForm.Grd_Scheme
        Dim RowNo As Integer
        If Me.Text.StartsWith("Edit") Then
            ' Edit needs a current cell; with none, the index is -1 and Rows(-1) throws.
            RowNo = Grd.CurrentCellAddress.Y
            Grd.Rows(RowNo).Cells(27).Value = Detail_EditStatus.Edited
        Else
            RowNo = Grd.Rows.Add()
            Grd.Rows(RowNo).Cells(27).Value = Detail_EditStatus.Inserted
        End If
        With Grd.Rows(RowNo)
            .Cells(0).Value = MyConvertToDecimal(Txt_ItemsSchemeId.Text)
            .Cells(1).Value = MyConvertToDecimal(Txt_Qty.Text)
            .Cells(2).Value = Cmb_Units.SelectedValue
            .Cells(3).Value = Cmb_Units.Text
            .Cells(10).Value = MyConvertToDecimal(SlcMultiCombo_Item.MyId)
            .Cells(11).Value = SlcMultiCombo_Item.MyText
            .Cells(12).Value = MyConvertToDecimal(Txt_FocQty.Text)
            .Cells(13).Value = Cmb_FocUnits.SelectedValue
            .Cells(14).Value = Cmb_FocUnits.Text
            ' Stores the displayed text rather than an index.
            .Cells(21).Value = Cmb_AddQtyDeductVal.Text
            .Cells(22).Value = MyConvertToDecimal(Txt_TradeOffer.Text)
            ' .Date keeps only the calendar day of each picker.
            .Cells(23).Value = Dt_From.Value.Date
            .Cells(24).Value = Dt_To.Value.Date
            .Cells(25).Value = Txt_Remarks.Text
            .Cells(26).Value = MyConvertToDecimal(Txt_Seq.Text)
        End With
        Me.Close()
    End Sub
End Class
