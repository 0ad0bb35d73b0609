' Opens in add or edit mode by comparing its caption with "Add New " or "Edit " plus the parent's
' dust/powder heading. Load fills the item list and, when editing, copies the grid's current row
' into the boxes. The TextChanged handler keeps the amount in step with weight and rate. OK writes
' the values into the parent grid row, runs a matching insert or update on the shared connection
' conn, and disposes the dialog. SourceForm and the caption must both be set before the form
' loads.
Imports MySql.Data.MySqlClient
''' <summary>
''' Adds or edits one dust/powder line of the parent processing record through the parent's
''' Grd_DustPowder, and writes it to processrice_output_dustpowder straight away. Its amount is
''' taken off the contractor's bill (Update_Net).
''' </summary>
Public Class Frm_ProcessingRiceDustPowderAddEdit
    ''' <summary>
    ''' Set by the caller before showing. Load and OK read the parent's grid, heading label, Txt_Id
    ''' and article voucher type through it.
    ''' </summary>
    Public SourceForm As Frm_ProcessingRice

    Private Sub Frm_ProcessingRiceDustPowderAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lists only active, postable items of the parent's article voucher type, sorted by name.
        FillComboBox(Cmb_Article, "items", "item_id", "item_name", " where active=1 and ispostable=1 and vouchertype_id=" & SourceForm.Article_VoucherTypeId & " order by item_name", "")
        LockTextbox(Txt_Amount)
        ' The caption must match exactly. Any other caption starts the boxes at zero, as for a new
        ' line.
        If Me.Text = "Edit " & SourceForm.Lbl_HeadingDustPowder.Text Then
            ' The row under the grid's current cell is the one being edited, both here and in OK.
            With SourceForm.Grd_DustPowder.Rows(SourceForm.Grd_DustPowder.CurrentCellAddress.Y)
                ShowComboText(Cmb_Article, MyConvertToDecimal(.Cells("item_id").Value))
                Txt_Weight.Text = MyConvertToDecimal(.Cells("Wt. (Kg.)").Value)
                Txt_Rate.Text = MyConvertToDecimal(.Cells("Rate (Mnd.)").Value)
            End With
        Else
            Txt_Weight.Text = 0
            Txt_Rate.Text = 0
        End If
    End Sub

    ' Amount = weight in maunds of 40 kg x rate per maund.
    Private Sub Weight_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Weight.TextChanged, Txt_Rate.TextChanged
        ' Rounds before formatting: 1000 kg at rate 2500 gives 1000 / 40 = 25 maunds, and 25 x
        ' 2500 = 62500.00.
        Txt_Amount.Text = MyConvertToCurrency_X(Math.Round(MyConvertToDecimal(Txt_Weight.Text) / 40 * MyConvertToDecimal(Txt_Rate.Text), 2), 2)
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Rate may be zero; only an item and a positive weight are required.
        If Not IsNumeric(Cmb_Article.SelectedValue) Or MyConvertToDecimal(Txt_Weight.Text) <= 0 Then
            MsgBox("Please select an item and enter its weight")
            Exit Sub
        End If
        Dim Row As DataGridViewRow
        Dim cmd As New MySqlCommand("", conn)
        With SourceForm.Grd_DustPowder
            If Me.Text = "Add New " & SourceForm.Lbl_HeadingDustPowder.Text Then
                ' The new row's id is the table's next free id, so the grid row and the stored row
                ' share d_id.
                Row = .Rows(.Rows.Add())
                Row.Cells("d_id").Value = NextAvailableID("processrice_output_dustpowder", "processriceoutputdustpowder_id", "")
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                cmd.CommandText = "insert into processrice_output_dustpowder set processriceoutputdustpowder_id=@id,"
            ElseIf Me.Text = "Edit " & SourceForm.Lbl_HeadingDustPowder.Text Then
                Row = .Rows(.CurrentCellAddress.Y)
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Edited
                cmd.CommandText = "update processrice_output_dustpowder set "
            Else
                Exit Sub
            End If
        End With
        Row.Cells("item_id").Value = Cmb_Article.SelectedValue
        Row.Cells("Item Name").Value = Cmb_Article.Text
        Row.Cells("Wt. (Kg.)").Value = MyConvertToCurrency_X(Txt_Weight.Text, 2)
        Row.Cells("Rate (Mnd.)").Value = MyConvertToCurrency_X(Txt_Rate.Text, 2)
        Row.Cells("Amount").Value = Txt_Amount.Text
        ' seq_id is the row's current grid position, and it is written to both the cell and the
        ' table.
        Row.Cells("seq_id").Value = Row.Index

        ' Inserts carry @id in their SET list and updates in the where clause, so one parameter
        ' set serves both.
        cmd.CommandText &= "processrice_id=@processrice_id,item_id=@item_id,weight=@weight,Rate=@Rate,Rate_Amount=@Rate_Amount,seq_id=@seq_id" & IIf(cmd.CommandText.StartsWith("update"), " where processriceoutputdustpowder_id=@id", "")
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Row.Cells("d_id").Value))
        cmd.Parameters.AddWithValue("@processrice_id", MyConvertToDecimal(SourceForm.Txt_Id.Text))
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Cmb_Article.SelectedValue))
        cmd.Parameters.AddWithValue("@weight", MyConvertToDecimal(Txt_Weight.Text))
        cmd.Parameters.AddWithValue("@Rate", MyConvertToDecimal(Txt_Rate.Text))
        cmd.Parameters.AddWithValue("@Rate_Amount", MyConvertToDecimal(Txt_Amount.Text))
        cmd.Parameters.AddWithValue("@seq_id", Row.Index)
        cmd.ExecuteNonQuery()
        Me.Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub
End Class
