' Opens in add or edit mode by comparing its caption with "Add New " or "Edit " plus the parent's
' services heading. Load copies the current grid row's name and amount when editing. OK writes
' them into the parent grid row, runs an insert or update on the shared connection conn, and
' disposes the dialog.
Imports MySql.Data.MySqlClient
''' <summary>
''' Adds or edits one extra service line of the parent processing record (as
''' Frm_SaleRiceServicesAddEdit does for the sale) through the parent's Grd_Services, and writes it
''' to processrice_output_service straight away.
''' </summary>
Public Class Frm_ProcessingRiceServicesAddEdit
    ''' <summary>
    ''' Must be set before the dialog loads. Load and OK read the parent's Grd_Services, heading
    ''' label and Txt_Id through it.
    ''' </summary>
    Public SourceForm As Frm_ProcessingRice

    Private Sub Frm_ProcessingRiceServicesAddEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Me.Text = "Edit " & SourceForm.Lbl_HeadingServices.Text Then
            With SourceForm.Grd_Services.Rows(SourceForm.Grd_Services.CurrentCellAddress.Y)
                ' Appending "" turns a null cell value into an empty string.
                Txt_Service.Text = .Cells("Services").Value & ""
                Txt_Amount.Text = MyConvertToDecimal(.Cells("Amount").Value)
            End With
        Else
            Txt_Service.Text = ""
            Txt_Amount.Text = 0
        End If
    End Sub

    Private Sub Cmd_Ok_Click(sender As Object, e As EventArgs) Handles Cmd_Ok.Click
        ' A blank or whitespace-only name just returns, with no message. The amount is not
        ' checked.
        If Txt_Service.Text.Trim = "" Then Exit Sub
        Dim Row As DataGridViewRow
        Dim cmd As New MySqlCommand("", conn)
        With SourceForm.Grd_Services
            If Me.Text = "Add New " & SourceForm.Lbl_HeadingServices.Text Then
                Row = .Rows(.Rows.Add())
                ' The grid row and the stored row share this id, taken as the table's next free
                ' one.
                Row.Cells("d_id").Value = NextAvailableID("processrice_output_service", "processriceoutputservice_id", "")
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                cmd.CommandText = "insert into processrice_output_service set processriceoutputservice_id=@id,"
            ElseIf Me.Text = "Edit " & SourceForm.Lbl_HeadingServices.Text Then
                Row = .Rows(.CurrentCellAddress.Y)
                Row.Cells("Edit_Status").Value = Detail_EditStatus.Edited
                cmd.CommandText = "update processrice_output_service set "
            Else
                Exit Sub
            End If
        End With
        Row.Cells("Services").Value = Txt_Service.Text
        Row.Cells("Amount").Value = MyConvertToCurrency_X(Txt_Amount.Text, 2)
        Row.Cells("seq_id").Value = Row.Index
        ' The where clause is added only for updates, since inserts already set the id in their
        ' SET list.
        cmd.CommandText &= "processrice_id=@processrice_id,service_name=@service_name,Amount=@Amount,seq_id=@seq_id" & IIf(cmd.CommandText.StartsWith("update"), " where processriceoutputservice_id=@id", "")
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Row.Cells("d_id").Value))
        cmd.Parameters.AddWithValue("@processrice_id", MyConvertToDecimal(SourceForm.Txt_Id.Text))
        ' The name is saved as typed, untrimmed, while the check above uses the trimmed text.
        cmd.Parameters.AddWithValue("@service_name", Txt_Service.Text)
        cmd.Parameters.AddWithValue("@Amount", MyConvertToDecimal(Txt_Amount.Text))
        cmd.Parameters.AddWithValue("@seq_id", Row.Index)
        cmd.ExecuteNonQuery()
        Me.Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub

    Private Sub Txt_Amount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Amount.KeyPress
        Dim strAccept As String = "0123456789.-"
        If Asc(e.KeyChar) = Keys.Back Then Exit Sub
        ' Only digits, the decimal point, minus and Backspace get through; every other typed key
        ' is swallowed.
        If strAccept.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
End Class
