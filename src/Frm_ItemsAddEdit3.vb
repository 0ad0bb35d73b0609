' Adds or edits one opening-balance line of the item shown in Frm_Items3, and reads every lookup
' value and grid row from that form. Load fills the four lookup lists from the caller's company,
' fiscal year, voucher types and item id. It then either copies the grid's current row into the
' fields or sets defaults for a new line. Ok checks the input, gets the multipliers of the
' quantity unit and the rate unit from func_itemMultiplier, works out the amount, and writes the
' row with an update or an insert. SourceForm and the caption must be set before the form loads,
' because both Load and Ok depend on them.
Imports MySql.Data.MySqlClient

''' <summary>
''' Opening-balance line of an item (Frm_Items3, Grd_ItemsOpening): location, detail, quantity and
''' its unit, rate currency, rate and its unit, order. "Add New ..." inserts an items_opening row,
''' "Edit ..." updates the current one; the caller reloads the grid.
''' </summary>
Public Class Frm_ItemsAddEdit3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The calling form. It must be assigned before the form is shown, because Load and Ok read its
    ''' company and fiscal-year combos, its voucher type ids, its item id and its opening grid.
    ''' </summary>
    Public SourceForm As Frm_Items3
    ''' <summary>
    ''' Key of the row being written. In Edit mode Load takes it from cell 0 of the current grid
    ''' row; for a new line Ok sets it from NextAvailableID just before the insert.
    ''' </summary>
    Public ItemsOpening_Id As Long

    Friend WithEvents Tlp_Main As New System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb_Location As New System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Detail As New System.Windows.Forms.TextBox
    Friend WithEvents Txt_Qty As New System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Unit As New System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Currency As New System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Rate As New System.Windows.Forms.TextBox
    Friend WithEvents Cmb_RateUnit As New System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Seq As New System.Windows.Forms.TextBox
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
        Me.Tlp_Main.Height = 264
        Me.Tlp_Main.Name = "Tlp_Main"
        Dim Row As Integer = 0
        For Each pair As Object() In New Object()() {
            New Object() {"Location", Cmb_Location, "Cmb_Location"}, New Object() {"Detail", Txt_Detail, "Txt_Detail"},
            New Object() {"Qty.", Txt_Qty, "Txt_Qty"}, New Object() {"Unit", Cmb_Unit, "Cmb_Unit"},
            New Object() {"Currency", Cmb_Currency, "Cmb_Currency"}, New Object() {"Rate", Txt_Rate, "Txt_Rate"},
            New Object() {"Rate Unit", Cmb_RateUnit, "Cmb_RateUnit"}, New Object() {"Seq", Txt_Seq, "Txt_Seq"}}
            Dim Lbl As New System.Windows.Forms.Label With {.Text = pair(0), .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}
            Dim Ctl As System.Windows.Forms.Control = pair(1)
            Ctl.Name = pair(2)
            Ctl.Dock = System.Windows.Forms.DockStyle.Fill
            If TypeOf Ctl Is System.Windows.Forms.ComboBox Then CType(Ctl, System.Windows.Forms.ComboBox).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
            Me.Tlp_Main.Controls.Add(Lbl, 0, Row)
            Me.Tlp_Main.Controls.Add(Ctl, 1, Row)
            Row += 1
        Next
        Me.Cmd_Ok.Text = "&Ok" : Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Location = New System.Drawing.Point(250, 274) : Me.Cmd_Ok.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.Text = "&Cancel" : Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Location = New System.Drawing.Point(340, 274) : Me.Cmd_Cancel.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.Cmd_Ok
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(430, 312)
        Me.Controls.Add(Me.Tlp_Main)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ItemsAddEdit3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Private Sub Frm_ItemsAddEdit3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With SourceForm
            ' Locations and currencies both come from customer_type and are told apart only by the
            ' voucher type id the caller supplies. Both lists keep only postable rows of the
            ' selected company and fiscal year.
            FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & .Cmb_Companies.SelectedValue & " and fiscalyear_id=" & .Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & .LocationVoucherType_Id & " and ispostable=1", "")
            FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & .Cmb_Companies.SelectedValue & " and fiscalyear_id=" & .Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & .CurrencyVoucherType_Id & " and ispostable=1", "")
            ' Both unit lists hold the same units of the current item in itemunit_id order, so the
            ' rate can be priced per a different unit than the quantity.
            FillComboBox(Cmb_Unit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where item_id=" & MyConvertToDecimal(.Txt_ItemId.Text) & " order by itemunit_id", "")
            FillComboBox(Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where item_id=" & MyConvertToDecimal(.Txt_ItemId.Text) & " order by itemunit_id", "")
        End With
        ' The caption chooses the mode: a Text starting with "Edit" loads the grid's current row,
        ' and any other caption is treated as a new line.
        If Me.Text.StartsWith("Edit") Then
            ' These cell indexes must follow the caller's grid layout: 0 id, 1 location, 3 detail,
            ' 10 qty, 11 unit, 13 currency, 15 rate, 16 rate unit, 19 seq. Moving a grid column
            ' means changing the index here.
            With SourceForm.Grd_ItemsOpening.Rows(SourceForm.Grd_ItemsOpening.CurrentCellAddress.Y)
                ItemsOpening_Id = .Cells(0).Value
                ShowComboText(Cmb_Location, .Cells(1).Value)
                Txt_Detail.Text = Convert.ToString(.Cells(3).Value)
                Txt_Qty.Text = MyConvertToDecimal(.Cells(10).Value)
                ShowComboText(Cmb_Unit, .Cells(11).Value)
                ShowComboText(Cmb_Currency, .Cells(13).Value)
                Txt_Rate.Text = MyConvertToDecimal(.Cells(15).Value)
                ShowComboText(Cmb_RateUnit, .Cells(16).Value)
                Txt_Seq.Text = Convert.ToString(.Cells(19).Value)
            End With
        Else
            ' A new line starts each lookup on its first entry. An empty list stays unselected,
            ' and Ok then rejects it for location, unit and currency; an empty rate unit falls
            ' back to the quantity unit.
            For Each Cmb As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {Cmb_Location, Cmb_Unit, Cmb_Currency, Cmb_RateUnit}
                If Cmb.Items.Count > 0 Then Cmb.SelectedIndex = 0
            Next
            Txt_Qty.Text = "0"
            Txt_Rate.Text = "0"
            ' The proposed order is one past the rows already in the grid; for example, 3 rows
            ' give a Seq of 4.
            Txt_Seq.Text = SourceForm.Grd_ItemsOpening.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Shared by the qty, rate and seq boxes: only backspace (character code 8), digits and the dot
    ''' get through, and every other typed key is dropped.
    ''' </summary>
    Private Sub Txt_Qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Qty.KeyPress, Txt_Rate.KeyPress, Txt_Seq.KeyPress
        If Asc(e.KeyChar) <> 8 And "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>The amount is qty × the qty unit's multiplier × rate ÷ the rate unit's multiplier, as the grid shows it.</summary>
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Location, unit and currency must hold numeric ids, and the quantity must not be zero. A
        ' zero rate is accepted and simply gives an amount of 0.
        If Not IsNumeric(Cmb_Location.SelectedValue) Or Not IsNumeric(Cmb_Unit.SelectedValue) Or Not IsNumeric(Cmb_Currency.SelectedValue) Or MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' With no rate unit selected, the quantity unit stands in, so both multipliers come from
        ' the same unit.
        Dim RateUnit As Object = IIf(IsNumeric(Cmb_RateUnit.SelectedValue), Cmb_RateUnit.SelectedValue, Cmb_Unit.SelectedValue)
        ' One query returns both multipliers. If it returns no row, both stay at their starting
        ' value of 1.
        Dim cmdEq As New MySqlCommand("select func_itemMultiplier(@item_id,@unit_id), func_itemMultiplier(@item_id,@rate_unitid)", conn)
        cmdEq.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SourceForm.Txt_ItemId.Text))
        cmdEq.Parameters.AddWithValue("@unit_id", Cmb_Unit.SelectedValue)
        cmdEq.Parameters.AddWithValue("@rate_unitid", RateUnit)
        Dim UnitEqualTo As Decimal = 1, RateUnitEqualTo As Decimal = 1
        Using rdr As MySqlDataReader = cmdEq.ExecuteReader()
            If rdr.Read() Then UnitEqualTo = MyConvertToDecimal(rdr(0)) : RateUnitEqualTo = MyConvertToDecimal(rdr(1))
        End Using
        Dim Qty As Decimal = MyConvertToDecimal(Txt_Qty.Text)
        Dim Rate As Decimal = MyConvertToDecimal(Txt_Rate.Text)
        ' Example: qty 2 in a unit with multiplier 12, at rate 30 per a unit with multiplier 6,
        ' gives 2 × 12 × 30 ÷ 6 = 120. A rate-unit multiplier of 0 is replaced by 1 so the
        ' division cannot fail.
        Dim Amount As Decimal = Qty * UnitEqualTo * Rate / IIf(RateUnitEqualTo = 0, 1, RateUnitEqualTo)
        Dim cmd As MySqlCommand
        ' The update is keyed on itemsopening_id and leaves item_id as stored. The @item_id
        ' parameter added below is not referenced by this statement.
        If Me.Text.StartsWith("Edit") Then
            cmd = New MySqlCommand("update items_opening set Location_Id=@Location_Id,detail=@detail,qty=@qty,unit_id=@unit_id,unit_equalto=@unit_equalto,RateCurrency_Id=@RateCurrency_Id,rate=@rate,rate_UnitId=@rate_UnitId,rate_Unitequalto=@rate_Unitequalto,Amount=@Amount,seq_id=@seq_id where itemsopening_id=@itemsopening_id", conn)
        Else
            ItemsOpening_Id = NextAvailableID("items_opening", "itemsopening_id", "")
            cmd = New MySqlCommand("insert into items_opening (itemsopening_id,item_id,Location_Id,detail,qty,unit_id,unit_equalto,RateCurrency_Id,rate,rate_UnitId,rate_Unitequalto,Amount,seq_id) values (@itemsopening_id,@item_id,@Location_Id,@detail,@qty,@unit_id,@unit_equalto,@RateCurrency_Id,@rate,@rate_UnitId,@rate_Unitequalto,@Amount,@seq_id)", conn)
        End If
        cmd.Parameters.AddWithValue("@itemsopening_id", ItemsOpening_Id)
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SourceForm.Txt_ItemId.Text))
        cmd.Parameters.AddWithValue("@Location_Id", Cmb_Location.SelectedValue)
        cmd.Parameters.AddWithValue("@detail", Txt_Detail.Text)
        cmd.Parameters.AddWithValue("@qty", Qty)
        cmd.Parameters.AddWithValue("@unit_id", Cmb_Unit.SelectedValue)
        cmd.Parameters.AddWithValue("@unit_equalto", UnitEqualTo)
        cmd.Parameters.AddWithValue("@RateCurrency_Id", Cmb_Currency.SelectedValue)
        cmd.Parameters.AddWithValue("@rate", Rate)
        cmd.Parameters.AddWithValue("@rate_UnitId", RateUnit)
        cmd.Parameters.AddWithValue("@rate_Unitequalto", RateUnitEqualTo)
        cmd.Parameters.AddWithValue("@Amount", Amount)
        cmd.Parameters.AddWithValue("@seq_id", MyConvertToDecimal(Txt_Seq.Text))
        ' Me.Close comes after the write, so if ExecuteNonQuery throws, the dialog stays open with
        ' its values.
        cmd.ExecuteNonQuery()
        Me.Close()
    End Sub
End Class
