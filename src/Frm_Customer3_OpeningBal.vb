' Edits one opening-balance line of the customer shown in SourceForm. It writes the line to
' customer_opening and then mirrors the same values into SourceForm.Grd_CoaOpening. The form's
' title picks the mode: a title starting with "Edit" works on the grid's current row, and any
' other title adds a row. Load copies that row into the controls or sets defaults. Cmd_Ok_Click
' checks the input, runs an update or an insert on the shared conn, and rewrites or appends the
' grid row.
Imports MySql.Data.MySqlClient

''' <summary>
''' Opening-balance line of a customer (Frm_Customers3, Grd_CoaOpening): rep, currency, date, amount
''' and Debit/Credit, and its order. A debit is stored as a positive open_amount and a credit as a
''' negative one, as the grid fill reads it. "Add New ..." inserts a customer_opening row,
''' "Edit ..." updates the current one; the grid row follows.
''' </summary>
Public Class Frm_Customer3_OpeningBal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form loads, because Load and Cmd_Ok_Click both read its grid, ids and
    ''' combo settings.
    ''' </summary>
    Public SourceForm As Frm_Customers3

    Friend WithEvents Tlp_Main As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Rep As System.Windows.Forms.Label
    Friend WithEvents Cmb_Rep As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Currency As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Date As System.Windows.Forms.Label
    Friend WithEvents Dt_OpenDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Type As System.Windows.Forms.Label
    Friend WithEvents Cmb_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Seq As System.Windows.Forms.Label
    Friend WithEvents Txt_Seq As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_Ok As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Tlp_Main = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl_Rep = New System.Windows.Forms.Label
        Me.Cmb_Rep = New System.Windows.Forms.ComboBox
        Me.Lbl_Currency = New System.Windows.Forms.Label
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox
        Me.Lbl_Date = New System.Windows.Forms.Label
        Me.Dt_OpenDate = New System.Windows.Forms.DateTimePicker
        Me.Lbl_Amount = New System.Windows.Forms.Label
        Me.Txt_Amount = New System.Windows.Forms.TextBox
        Me.Lbl_Type = New System.Windows.Forms.Label
        Me.Cmb_Type = New System.Windows.Forms.ComboBox
        Me.Lbl_Seq = New System.Windows.Forms.Label
        Me.Txt_Seq = New System.Windows.Forms.TextBox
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
            New Object() {Lbl_Rep, "Rep.", Cmb_Rep},
            New Object() {Lbl_Currency, "Currency", Cmb_Currency},
            New Object() {Lbl_Date, "Date", Dt_OpenDate},
            New Object() {Lbl_Amount, "Opening Balance", Txt_Amount},
            New Object() {Lbl_Type, "Type", Cmb_Type},
            New Object() {Lbl_Seq, "Seq", Txt_Seq}}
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
        Me.Cmb_Rep.Name = "Cmb_Rep"
        Me.Cmb_Rep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Dt_OpenDate.Name = "Dt_OpenDate"
        Me.Dt_OpenDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_OpenDate.CustomFormat = "MMM dd, yyyy"
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Cmb_Type.Name = "Cmb_Type"
        Me.Cmb_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Type.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Txt_Seq.Name = "Txt_Seq"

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
        Me.Name = "Frm_Customer3_OpeningBal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tlp_Main.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Sub Frm_Customer3_OpeningBal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Lbl_Rep.Visible = (SourceForm.rep_visible = 1)
        Cmb_Rep.Visible = (SourceForm.rep_visible = 1)
        ' Calls the DropDown handlers directly so both lists are filled before a stored row is
        ' matched against them.
        Cmb_Rep_DropDown(Me, e)
        Cmb_Currency_DropDown(Me, e)
        ' Preselects the first currency so a new line passes the currency check in Cmd_Ok_Click.
        If Cmb_Currency.Items.Count > 0 Then Cmb_Currency.SelectedIndex = 0
        If Me.Text.StartsWith("Edit") Then
            ' Reads the grid columns by index: 0 is the id, 1 the rep id, 3 the currency id, 5 the
            ' date, 6 the amount, 7 the type flag and 9 the seq. This is the same order in which
            ' Cmd_Ok_Click writes them.
            With SourceForm.Grd_CoaOpening.Rows(SourceForm.Grd_CoaOpening.CurrentCellAddress.Y)
                ShowComboText(Cmb_Rep, .Cells(1).Value)
                ShowComboText(Cmb_Currency, .Cells(3).Value)
                Dt_OpenDate.Value = .Cells(5).Value
                Txt_Amount.Text = MyConvertToDecimal(.Cells(6).Value)
                ' Flag 0 selects Debit and any other value selects Credit.
                Cmb_Type.SelectedIndex = IIf(.Cells(7).Value = 0, 0, 1)
                Txt_Seq.Text = Convert.ToString(.Cells(9).Value)
            End With
        Else
            Dt_OpenDate.Value = Today
            Txt_Amount.Text = "0"
            Cmb_Type.SelectedIndex = 0
            ' The default seq is one past the current row count, so with 3 rows it is 4.
            Txt_Seq.Text = SourceForm.Grd_CoaOpening.RowCount + 1
        End If
    End Sub

    Private Sub Cmb_Rep_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Rep.DropDown
        ' Reps are customer_type rows of the rep voucher type, reloaded on every drop-down.
        FillComboBox(Cmb_Rep, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & SourceForm.RepVoucherType_Id & " order by customertype_name", "")
    End Sub

    Private Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown
        ' Only postable currencies of the currency voucher type are offered.
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & SourceForm.CurrencyVoucherType_Id & " and ispostable=1 order by customertype_name", "")
    End Sub

    Private Sub Txt_Amount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Amount.KeyPress, Txt_Seq.KeyPress
        ' Lets through only backspace (code 8), digits and '.'. The same handler also serves
        ' Txt_Seq.
        If Asc(e.KeyChar) <> 8 And "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Rejects the line when no currency is selected or the amount converts to 0.
        If Not IsNumeric(Cmb_Currency.SelectedValue) Or MyConvertToDecimal(Txt_Amount.Text) = 0 Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Grd As DataGridView = SourceForm.Grd_CoaOpening
        ' The chosen type sets the sign: 150 with Credit gives -150.
        Dim Amount As Decimal = MyConvertToDecimal(Txt_Amount.Text) * IIf(Cmb_Type.SelectedIndex = 1, -1, 1)
        ' With no rep selected, 0 is stored, and the grid then shows an empty rep name.
        Dim RepId As Decimal = IIf(IsNumeric(Cmb_Rep.SelectedValue), Cmb_Rep.SelectedValue, 0)
        Dim Id As Long
        Dim cmd As MySqlCommand
        If Me.Text.StartsWith("Edit") Then
            ' Edit takes the id from column 0 of the same current row that Load read.
            Id = Grd.Rows(Grd.CurrentCellAddress.Y).Cells(0).Value
            cmd = New MySqlCommand("update customer_opening set rep_id=@rep_id,currency_id=@currency_id,open_date=@open_date,open_amount=@open_amount,seq_id=@seq_id where customeropening_Id=@customeropening_Id", conn)
        Else
            Id = NextAvailableID("customer_opening", "customeropening_Id", "")
            cmd = New MySqlCommand("insert into customer_opening (customeropening_Id,customer_Id,rep_id,currency_id,open_date,open_amount,seq_id) values (@customeropening_Id,@customer_Id,@rep_id,@currency_id,@open_date,@open_amount,@seq_id)", conn)
        End If
        cmd.Parameters.AddWithValue("@customeropening_Id", Id)
        ' Bound in both modes, but only the insert statement uses it.
        cmd.Parameters.AddWithValue("@customer_Id", MyConvertToDecimal(SourceForm.Txt_CustomerId.Text))
        cmd.Parameters.AddWithValue("@rep_id", RepId)
        cmd.Parameters.AddWithValue("@currency_id", Cmb_Currency.SelectedValue)
        cmd.Parameters.AddWithValue("@open_date", Dt_OpenDate.Value.Date)
        cmd.Parameters.AddWithValue("@open_amount", Amount)
        cmd.Parameters.AddWithValue("@seq_id", MyConvertToDecimal(Txt_Seq.Text))
        cmd.ExecuteNonQuery()

        ' Builds the values in grid-column order. The amount is shown without its sign, and the
        ' sign goes into the flag and the type text, so -150 becomes 150, flag 1, "Credit".
        Dim Values() As Object = {Id, RepId, IIf(RepId = 0, "", Cmb_Rep.Text), Cmb_Currency.SelectedValue, Cmb_Currency.Text, Dt_OpenDate.Value.Date, MyConvertToCurrency(Math.Abs(Amount)), IIf(Amount > 0, 0, 1), IIf(Amount < 0, "Credit", "Debit"), MyConvertToDecimal(Txt_Seq.Text)}
        Dim RowNo As Integer
        If Me.Text.StartsWith("Edit") Then
            RowNo = Grd.CurrentCellAddress.Y
        Else
            RowNo = Grd.Rows.Add()
            ' Marks a new row as Inserted in the last column; an edited row keeps its existing
            ' status.
            Grd.Rows(RowNo).Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Inserted
        End If
        For i As Integer = 0 To Values.Length - 1
            Grd.Rows(RowNo).Cells(i).Value = Values(i)
        Next
        Me.Close()
    End Sub
End Class
