' Adds or edits one receipt-adjustment row in the owning Frm_SaleReceipt's Grd_SaleReceipt grid.
' The form works out its mode by comparing its own caption with the source form's caption, so the
' caller must set SourceForm and Text before the form loads. In Edit mode, Load copies the source
' grid's current row into the fields. Save then writes the fields back to that row, or appends a
' new row, and tags it with an edit status. A voucher type plus display number is resolved to a
' saletax_m id. Bill History lists that bill's total and every receipt already adjusted against
' it, with the remaining balance.
Imports MySql.Data.MySqlClient
Public Class Frm_SaleReceiptAddEdit
    Dim AddorEdit As String
    Public SourceForm As Frm_SaleReceipt

    Private Sub Frm_saletaxAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_saletaxAddEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Select Case KeyAscii
            ' Escape (ASCII 27) closes the form.
            Case 27
                e.Handled = True
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Edit mode reads from whatever row is current in the source grid. Cell 0 holds the detail id,
    ''' 1 the sale-tax master id, 2 the voucher type id, 4 the display number, 6 the amount and 7
    ''' the sequence.
    ''' </summary>
    Private Sub Frm_saletaxAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Text = "Add New " & SourceForm.Text Then
            blank_all()
        ElseIf Me.Text = "Edit " & SourceForm.Text Then
            With SourceForm
                Lbl_Id.Text = .Txt_Id.Text
                Txt_SaleReceiptDId.Text = .Grd_SaleReceipt.Rows(.Grd_SaleReceipt.CurrentCellAddress.Y).Cells(0).Value
                Lbl_AgainstSaleTaxMId.Text = .Grd_SaleReceipt.Rows(.Grd_SaleReceipt.CurrentCellAddress.Y).Cells(1).Value
                ' The combo is filled before SelectedValue is assigned, so the value can match an
                ' item.
                Cmb_VoucherType_DropDown(sender, e)
                Cmb_VoucherType.SelectedValue = .Grd_SaleReceipt.Rows(.Grd_SaleReceipt.CurrentCellAddress.Y).Cells(2).Value
                Txt_DisplayId.Text = .Grd_SaleReceipt.Rows(.Grd_SaleReceipt.CurrentCellAddress.Y).Cells(4).Value
                Txt_AmountAdj.Text = .Grd_SaleReceipt.Rows(.Grd_SaleReceipt.CurrentCellAddress.Y).Cells(6).Value
                Txt_Seq.Text = .Grd_SaleReceipt.Rows(.Grd_SaleReceipt.CurrentCellAddress.Y).Cells(7).Value
            End With
        End If
        Cmb_VoucherType.Focus()
        ' The history grid has four unbound columns. Show_BillHistory fills them in this order.
        With Grd_BillHistory
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowCount = 0
            .ColumnCount = 4
            .RowHeadersVisible = False

            .Columns(1).HeaderText = "Detail"
            .Columns(1).Width = 40
            .Columns(0).HeaderText = "V.No."
            .Columns(0).Width = 30
            .Columns(2).HeaderText = "Date"
            .Columns(2).Width = 40
            .Columns(3).HeaderText = "Amount"
            .Columns(3).Width = 70
        End With
    End Sub
    ''' <summary>
    ''' Resets the fields for a new row. Lbl_Id always comes from the source form's Txt_Id, and the
    ''' detail id is set from Rnd().
    ''' </summary>
    Private Sub blank_all()
        Lbl_Id.Text = SourceForm.Txt_Id.Text
        Txt_SaleReceiptDId.Text = Rnd()
        Txt_DisplayId.Text = 0
        Cmb_VoucherType.SelectedIndex = -1
        Txt_AmountAdj.Text = 0
        Txt_Seq.Text = 0
    End Sub

    ''' <summary>
    ''' Re-resolves the bill id first so it matches the current voucher type and display number. It
    ''' returns without changing the grid when the display number, voucher type, bill id or amount
    ''' is empty or zero.
    ''' </summary>
    Private Sub SavetoMasterGrid()
        Dim e As System.EventArgs = New System.EventArgs()
        Txt_DisplayId_LostFocus(Me, e)
        If Txt_DisplayId.Text = "" Or MyConvertToDecimal(Txt_DisplayId.Text) = 0 _
        Or Cmb_VoucherType.Text = "" _
        Or MyConvertToDecimal(Lbl_AgainstSaleTaxMId.Text) = 0 _
        Or MyConvertToDecimal(Txt_AmountAdj.Text) = 0 Then
            Exit Sub
        End If
        ' The branch depends on the caption set in Load or by Cmd_SaveNew_Click.
        Select Case Me.Text

            Case "Add New " & SourceForm.Text
                With SourceForm.Grd_SaleReceipt
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = Txt_SaleReceiptDId.Text
                    .Rows(.Rows.Count - 1).Cells(1).Value = Lbl_AgainstSaleTaxMId.Text
                    .Rows(.Rows.Count - 1).Cells(2).Value = Cmb_VoucherType.SelectedValue
                    .Rows(.Rows.Count - 1).Cells(3).Value = Cmb_VoucherType.Text
                    .Rows(.Rows.Count - 1).Cells(4).Value = Txt_DisplayId.Text
                    .Rows(.Rows.Count - 1).Cells(6).Value = Txt_AmountAdj.Text
                    .Rows(.Rows.Count - 1).Cells(7).Value = Txt_Seq.Text
                    ' The last column of the source grid carries the row's edit status; new rows
                    ' are marked Inserted. Cell 5 is not written here.
                    .Rows(.Rows.Count - 1).Cells(.ColumnCount - 1).Value = Detail_EditStatus.Inserted

                    If .RowCount > 0 Then
                        .CurrentCell = .Rows(.Rows.Count - 1).Cells(3)
                        .Rows(.Rows.Count - 1).Selected = True
                    End If
                End With
            Case "Edit " & SourceForm.Text
                With SourceForm.Grd_SaleReceipt
                    .Rows(.CurrentCellAddress.Y).Cells(0).Value = Txt_SaleReceiptDId.Text
                    .Rows(.CurrentCellAddress.Y).Cells(1).Value = Lbl_AgainstSaleTaxMId.Text
                    .Rows(.CurrentCellAddress.Y).Cells(2).Value = Cmb_VoucherType.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells(3).Value = Cmb_VoucherType.Text
                    .Rows(.CurrentCellAddress.Y).Cells(4).Value = Txt_DisplayId.Text
                    .Rows(.CurrentCellAddress.Y).Cells(6).Value = Txt_AmountAdj.Text
                    .Rows(.CurrentCellAddress.Y).Cells(7).Value = Txt_Seq.Text

                    ' Edited rows are rewritten in place at the source grid's current row and
                    ' marked Edited.
                    .Rows(.CurrentCellAddress.Y).Cells(.ColumnCount - 1).Value = Detail_EditStatus.Edited
                    If .RowCount > 0 Then
                        .Rows(.CurrentCellAddress.Y).Selected = True
                        .CurrentCell = .Rows(.CurrentCellAddress.Y).Cells(3)
                    End If
                End With
        End Select


    End Sub


    Private Sub Txt_DisplayId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_DisplayId.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Select Case KeyAscii
            ' Backspace (8) passes through; any other non-digit keystroke is swallowed.
            Case 8
            Case Else
                If "0123456789".IndexOf(e.KeyChar) = -1 Then
                    e.Handled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The form is disposed whether or not SavetoMasterGrid wrote a row.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        SavetoMasterGrid()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' After saving, the form switches to Add mode, so entering more rows after an edit appends new
    ''' rows.
    ''' </summary>
    Private Sub Cmd_SaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        SavetoMasterGrid()
        Me.Text = "Add New " & SourceForm.Text
        blank_all()
        Cmb_VoucherType.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the voucher types each time the list opens. When
    ''' SourceForm.ReceiptAgainst_VoucherTypeId is non-empty, it is used as an IN list to restrict
    ''' the choices.
    ''' </summary>
    Private Sub Cmb_VoucherType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_VoucherType.DropDown
        FillComboBox(Cmb_VoucherType, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", IIf(SourceForm.ReceiptAgainst_VoucherTypeId = "", "", " where vouchertype.vouchertype_id in (" & SourceForm.ReceiptAgainst_VoucherTypeId & ")"), "")
    End Sub

    ''' <summary>
    ''' Looks up the saletax_m id for the selected voucher type and display number. If no bill
    ''' matches, the label gets no id, and the zero checks elsewhere then reject it.
    ''' </summary>
    Private Sub Txt_DisplayId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_DisplayId.LostFocus
        Dim cmd As New MySqlCommand("SELECT ifnull(saletaxm_id,0)  FROM saletax_m WHERE VoucherType_Id = " & MyConvertToDecimal(CStr(Cmb_VoucherType.SelectedValue)) & " AND display_id=" & MyConvertToDecimal(Txt_DisplayId.Text), conn)
        Lbl_AgainstSaleTaxMId.Text = cmd.ExecuteScalar
    End Sub
    Private Sub Cmd_ShowItemHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowBillHistory.Click
        ' The button stays disabled while the history loads, which blocks repeated clicks.
        Cmd_ShowBillHistory.Enabled = False
        Show_BillHistory()
        Cmd_ShowBillHistory.Enabled = True
    End Sub
    ''' <summary>
    ''' Clears the grid and shows a zero balance unless the voucher type, display number and
    ''' resolved bill id are all present.
    ''' </summary>
    Private Sub Show_BillHistory()
        If Not IsNumeric(Cmb_VoucherType.SelectedValue) Or MyConvertToDecimal(Txt_DisplayId.Text) = 0 Or MyConvertToDecimal(Lbl_AgainstSaleTaxMId.Text) = 0 Then
            Grd_BillHistory.RowCount = 0
            Lbl_BillBalance.Text = "0.00"
            Exit Sub
        End If

        ' Bill total from qry_saletax. It is taken as an absolute value below.
        Dim cmd As New MySqlCommand("SELECT ifnull(saletaxm_total,0) from qry_saletax where saletaxm_id=" & MyConvertToDecimal(Lbl_AgainstSaleTaxMId.Text), conn)

        ' One row per receipt master that adjusts this bill. The amounts of all its detail lines
        ' are summed.
        Dim str As String = "SELECT salereceipt_m.Display_Id, salereceipt_m.dated,vouchertype.vouchertype_name, SUM(salereceipt_d.AmountAdjusted) AS amt FROM salereceipt_m INNER JOIN salereceipt_d ON salereceipt_m.saleReceiptM_id = salereceipt_d.saleReceiptM_id INNER JOIN vouchertype ON salereceipt_m.VoucherType_Id = vouchertype.vouchertype_id where salereceipt_d.AgainstSaleTaxM_Id=" & MyConvertToDecimal(Lbl_AgainstSaleTaxMId.Text) & " GROUP BY salereceipt_m.saleReceiptM_id "
        Dim cmd1 As New MySqlCommand(str, conn)
        Dim ds As DataSet = New DataSet
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = cmd1
        da.Fill(ds, "salereceipt_d")

        Grd_BillHistory.RowCount = 0
        ' The first history row is the bill itself; each receipt row after it reduces the balance.
        ' For example, a total of 1000 with receipts of 300 and 200 leaves a balance of 500.00.
        Dim BillTotal As Decimal = System.Math.Abs(MyConvertToDecimal(CStr(cmd.ExecuteScalar)))
        Grd_BillHistory.Rows.Add(Cmb_VoucherType.Text, Txt_DisplayId.Text, "", MyConvertToCurrency(BillTotal))
        Dim I As Int32
        For I = 0 To ds.Tables(0).Rows.Count - 1 Step 1
            Dim dr As DataRow = ds.Tables(0).Rows.Item(I)
            Grd_BillHistory.Rows.Add(dr("vouchertype_name"), dr("Display_Id"), dr("dated"), MyConvertToCurrency(dr("amt")))
            BillTotal -= MyConvertToDecimal(dr("amt").ToString)
        Next
        Lbl_BillBalance.Text = MyConvertToCurrency(BillTotal)
        ' Sorting is switched off so the bill row stays first and the running order is kept.
        For Each col As DataGridViewColumn In Grd_BillHistory.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Selects the newest receipt row, or the bill row if there are no receipts.
        If Grd_BillHistory.RowCount > 0 Then
            Grd_BillHistory.Rows(Grd_BillHistory.Rows.Count - 1).Selected = True
            Grd_BillHistory.CurrentCell = Grd_BillHistory.Rows(Grd_BillHistory.Rows.Count - 1).Cells.Item(1)
        End If
    End Sub


    Private Sub Cmb_VoucherType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_VoucherType.SelectedIndexChanged

    End Sub
End Class
