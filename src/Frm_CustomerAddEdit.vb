' Edits one price-list line in the older customer screen's grid and never touches the database. On
' load, the currency list is filled and its first entry is chosen. A caption starting with "Edit"
' then loads the current row of SourceForm.Grd_Customer into the fields; any other caption starts
' price and discount at 0. Picking an item reloads the unit list, and Ok writes the fields back
' into a grid row and closes the form.
Imports MySql.Data.MySqlClient

''' <summary>
''' Price-list line of a customer on the older customer screen (Frm_Customers, grid Grd_Customer):
''' the item, currency, price, unit and discount, written from Frm_CustomerAddEdit3. The older
''' screen stores its lines with the customer's save, so "Add New Price" adds a grid row marked
''' Inserted and "Edit Price" changes the current row (an unchanged stored row becomes Edited).
''' </summary>
Public Class Frm_CustomerAddEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form loads, because Load, the item search, the currency list and Ok
    ''' all read it.
    ''' </summary>
    Public SourceForm As Frm_Customers

    Friend WithEvents Tlp_Main As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Item As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Price As System.Windows.Forms.Label
    Friend WithEvents Txt_Price As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Unit As System.Windows.Forms.Label
    Friend WithEvents Cmb_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Discount As System.Windows.Forms.Label
    Friend WithEvents Txt_Discount As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Tlp_Main = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_Item = New System.Windows.Forms.Label
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo
        Me.Lbl_Currency = New System.Windows.Forms.Label
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox
        Me.Lbl_Price = New System.Windows.Forms.Label
        Me.Txt_Price = New System.Windows.Forms.TextBox
        Me.Lbl_Unit = New System.Windows.Forms.Label
        Me.Cmb_Unit = New System.Windows.Forms.ComboBox
        Me.Lbl_Discount = New System.Windows.Forms.Label
        Me.Txt_Discount = New System.Windows.Forms.TextBox
        Me.Cmd_Ok = New System.Windows.Forms.Button
        Me.Cmd_Cancel = New System.Windows.Forms.Button
        Me.Tlp_Main.SuspendLayout()
        Me.SuspendLayout()

        Me.Tlp_Main.ColumnCount = 2
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.Tlp_Main.Height = 200
        Me.Tlp_Main.Name = "Tlp_Main"
        Dim Row As Integer = 0
        For Each pair As Object() In New Object()() {
            New Object() {Lbl_Item, "Item", SlcMultiCombo_Item},
            New Object() {Lbl_Currency, "Currency", Cmb_Currency},
            New Object() {Lbl_Price, "Price", Txt_Price},
            New Object() {Lbl_Unit, "Unit", Cmb_Unit},
            New Object() {Lbl_Discount, "Discount(%)", Txt_Discount}}
            Dim Lbl As System.Windows.Forms.Label = pair(0)
            Lbl.Text = pair(1)
            Lbl.AutoSize = True
            Lbl.Anchor = System.Windows.Forms.AnchorStyles.Left
            Dim Ctl As System.Windows.Forms.Control = pair(2)
            Ctl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
            Me.Tlp_Main.Controls.Add(Lbl, 0, Row)
            Me.Tlp_Main.Controls.Add(Ctl, 1, Row)
            Row += 1
        Next
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Txt_Price.Name = "Txt_Price"
        Me.Cmb_Unit.Name = "Cmb_Unit"
        Me.Cmb_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Txt_Discount.Name = "Txt_Discount"

        Me.Cmd_Ok.Text = "&Ok"
        Me.Cmd_Ok.Name = "Cmd_Ok"
        Me.Cmd_Ok.Location = New System.Drawing.Point(250, 210)
        Me.Cmd_Ok.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Location = New System.Drawing.Point(340, 210)
        Me.Cmd_Cancel.Size = New System.Drawing.Size(80, 28)
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.AcceptButton = Me.Cmd_Ok
        Me.CancelButton = Me.Cmd_Cancel
        Me.ClientSize = New System.Drawing.Size(430, 250)
        Me.Controls.Add(Me.Tlp_Main)
        Me.Controls.Add(Me.Cmd_Ok)
        Me.Controls.Add(Me.Cmd_Cancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CustomerAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tlp_Main.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The caption is the only mode switch, so the caller sets Text before showing the form. The
    ''' currency is preset to the first entry before the edit branch, so an edited row replaces that
    ''' choice and a new line keeps it.
    ''' </summary>
    Private Sub Frm_CustomerAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Cmb_Currency_DropDown(Me, e)
        If Cmb_Currency.Items.Count > 0 Then Cmb_Currency.SelectedIndex = 0
        If Me.Text.StartsWith("Edit") Then
            With SourceForm.Grd_Customer.Rows(SourceForm.Grd_Customer.CurrentCellAddress.Y)
                SlcMultiCombo_Item.MyId = Convert.ToString(.Cells(2).Value)
                SlcMultiCombo_Item.MyText = Convert.ToString(.Cells(3).Value)
                ShowComboText(Cmb_Currency, .Cells(16).Value)
                Txt_Price.Text = Convert.ToString(.Cells(18).Value)
                ' The unit list is built from SlcMultiCombo_Item.MyId, so it is filled only after
                ' the item id above is set and before the stored unit is shown.
                Cmb_Unit_DropDown(Me, e)
                ShowComboText(Cmb_Unit, .Cells(19).Value)
                Txt_Discount.Text = Convert.ToString(.Cells(21).Value)
            End With
        Else
            Txt_Price.Text = "0"
            Txt_Discount.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' The typed text is matched anywhere in the name: "bolt" becomes "%bolt%". The voucher-type
    ''' filter joins the SQL only when PriceListItemVoucherType_Id is not 0. The parameter is added
    ''' either way.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        Dim Sql As String = "SELECT item_id as 'Id', item_name as 'Name' FROM items WHERE ispostable=1 and item_name like @name"
        If SourceForm.PriceListItemVoucherType_Id <> 0 Then Sql &= " and vouchertype_id=@vouchertype_id"
        Dim cmd As New MySqlCommand(Sql & " order by item_name", conn)
        cmd.Parameters.AddWithValue("@name", "%" & SlcMultiCombo_Item.MyText & "%")
        cmd.Parameters.AddWithValue("@vouchertype_id", SourceForm.PriceListItemVoucherType_Id)
        SlcMultiCombo_Item.Table = FillTable(cmd)
    End Sub

    ''' <summary>
    ''' Picking an item replaces the unit list with that item's units and selects the first one. A
    ''' unit left over from an earlier item therefore never stays selected.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        Cmb_Unit_DropDown(Me, Nothing)
        If Cmb_Unit.Items.Count > 0 Then Cmb_Unit.SelectedIndex = 0
    End Sub

    Private Function FillTable(ByVal cmd As MySqlCommand) As DataTable
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Rebuilt from postable customer_type rows of SourceForm.CurrencyVoucherType_Id each time the
    ''' list drops down.
    ''' </summary>
    Private Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & SourceForm.CurrencyVoucherType_Id & " and ispostable=1 order by customertype_name", "")
    End Sub

    Private Sub Cmb_Unit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Unit.DropDown
        FillComboBox(Cmb_Unit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where item_id=" & MyConvertToDecimal(SlcMultiCombo_Item.MyId) & " order by itemunit_id", "")
    End Sub

    ''' <summary>
    ''' Shared by the price and discount boxes. Only backspace (code 8), digits and "." get through
    ''' as keystrokes, so "5" is typed and "a" is dropped.
    ''' </summary>
    Private Sub Txt_Price_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Price.KeyPress, Txt_Discount.KeyPress
        If Asc(e.KeyChar) <> 8 And "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' A line needs a nonzero item id and numeric selected values for both currency and unit;
        ' otherwise the form stays open.
        If MyConvertToDecimal(SlcMultiCombo_Item.MyId) = 0 Or Not IsNumeric(Cmb_Currency.SelectedValue) Or Not IsNumeric(Cmb_Unit.SelectedValue) Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Grd As DataGridView = SourceForm.Grd_Customer
        Dim Row As Integer
        If Me.Text.StartsWith("Edit") Then
            Row = Grd.CurrentCellAddress.Y
            ' Only an Original row becomes Edited. A row already marked Inserted keeps that mark,
            ' so a line added earlier is still treated as new.
            If Grd.Rows(Row).Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Original Then Grd.Rows(Row).Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Edited
        Else
            Row = Grd.Rows.Add()
            Grd.Rows(Row).Cells(1).Value = True
            Grd.Rows(Row).Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Inserted
        End If
        ' The columns of Frm_Customers' price-list grid: item (2, 3), currency (16, 17), price (18),
        ' unit (19, 20) and discount (21).
        With Grd.Rows(Row)
            .Cells(2).Value = MyConvertToDecimal(SlcMultiCombo_Item.MyId)
            .Cells(3).Value = SlcMultiCombo_Item.MyText
            .Cells(16).Value = Cmb_Currency.SelectedValue
            .Cells(17).Value = Cmb_Currency.Text
            .Cells(18).Value = MyConvertToDecimal(Txt_Price.Text)
            .Cells(19).Value = Cmb_Unit.SelectedValue
            .Cells(20).Value = Cmb_Unit.Text
            .Cells(21).Value = MyConvertToDecimal(Txt_Discount.Text)
        End With
        Me.Close()
    End Sub
End Class
