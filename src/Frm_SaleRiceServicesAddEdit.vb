' Dialog that adds or edits one extra-service line, a description and an amount, on the owning
' sale form's Grd_Extra grid, and writes the same change at once to the salerice_services_d table.
' The mode comes from comparing the dialog's caption with "Add New " or "Edit " plus the owner's
' Lbl_HeadingExtra text, so the caller must set SourceForm and Text before showing it. Load fills
' the boxes from the grid's current row when editing, and Ok updates the grid row and runs a
' matching insert or update.
Imports MySql.Data.MySqlClient
Imports iGreen
Imports System.Data.OleDb
Imports System.Resources
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers

Public Class Frm_SaleRiceServicesAddEdit
    Dim AddorEdit As String
    Public SourceForm As Frm_SaleRice
    Dim UnitQtyEqualTo As Decimal = 1
    Dim UnitRateEqualTo As Decimal = 1
    Private Sub Frm_ProcessingRiceOutputCoreAddEdit_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ProcessingRiceInputAddEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' If the caption matches neither pattern, the boxes keep their designer values and Ok only
        ' closes the dialog.
        If Me.Text = "Add New " & SourceForm.Lbl_HeadingExtra.Text Then
            Txt_ExtraService.Text = ""
            Txt_Amount.Text = 0
        ElseIf Me.Text = "Edit " & SourceForm.Lbl_HeadingExtra.Text Then
            With SourceForm
                Txt_ExtraService.Text = .Grd_Extra.Rows(.Grd_Extra.CurrentCellAddress.Y).Cells(1).Value
                Txt_Amount.Text = .Grd_Extra.Rows(.Grd_Extra.CurrentCellAddress.Y).Cells(2).Value
            End With
        End If
    End Sub


    Private Sub Cmd_Ok_Click(sender As Object, e As EventArgs) Handles Cmd_Ok.Click
        ' Because Or evaluates both sides, the amount is converted even when the service text is
        ' blank; either failed check leaves the dialog open with nothing changed.
        If Txt_ExtraService.Text.Trim = "" Or IsNumeric(MyConvertToDecimal(Txt_Amount.Text)) = False Then
            Exit Sub
        End If
        Select Case Me.Text
            Case "Add New " & SourceForm.Lbl_HeadingExtra.Text
                With SourceForm.Grd_Extra
                    .Rows.Add()
                    ' A new line gets its key from NextAvailableID, seq_id 0 and status Inserted,
                    ' which marks it for the owner form.
                    .Rows(.Rows.Count - 1).Cells(0).Value = NextAvailableID("salerice_services_d", "salerice_services_id", "")
                    .Rows(.Rows.Count - 1).Cells(1).Value = Txt_ExtraService.Text
                    .Rows(.Rows.Count - 1).Cells(2).Value = MyConvertToCurrency_X(Txt_Amount.Text, 2)
                    .Rows(.Rows.Count - 1).Cells(3).Value = 0
                    .Rows(.Rows.Count - 1).Cells(4).Value = Detail_EditStatus.Inserted
                    ' The insert reads values back by column name, so d_id, Extra Services, Amount
                    ' and seq_id must be columns 0 to 3 as filled above.
                    ExecuteQuery("insert into salerice_services_d (salerice_services_id,salerice_id,service_detail,net_Amount,seq_id) values (" & .Rows(.Rows.Count - 1).Cells("d_id").Value & "," & Val(SourceForm.Txt_Id.Text) & "," + "'" & MySqlHelper.EscapeString(CStr(.Rows(.Rows.Count - 1).Cells("Extra Services").Value)) & "'" + "," & MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Amount").Value) & "," & .Rows(.Rows.Count - 1).Cells("seq_id").Value & ")")
                End With
            Case "Edit " & SourceForm.Lbl_HeadingExtra.Text
                With SourceForm.Grd_Extra
                    .Rows(.CurrentCellAddress.Y).Cells(1).Value = Txt_ExtraService.Text
                    .Rows(.CurrentCellAddress.Y).Cells(2).Value = MyConvertToCurrency_X(Txt_Amount.Text, 2)
                    .Rows(.CurrentCellAddress.Y).Cells(4).Value = Detail_EditStatus.Edited
                    ' seq_id is rewritten to the row's grid index, so editing the third row stores
                    ' 2.
                    ExecuteQuery("update salerice_services_d set salerice_id=" & Val(SourceForm.Txt_Id.Text) & ",service_detail='" & MySqlHelper.EscapeString(CStr(.Rows(.CurrentCellAddress.Y).Cells("Extra Services").Value)) & "'" & ",net_Amount=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Amount").Value) & ",seq_id=" & .CurrentCellAddress.Y & " where salerice_services_id=" & .Rows(.CurrentCellAddress.Y).Cells("d_id").Value)
                End With
        End Select
        Me.Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(sender As Object, e As EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub

    Private Sub Txt_qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Amount.KeyPress
        Dim strAccept As String = "0123456789.-"
        ' Backspace stays allowed, while any other key outside digits, '.' and '-' is swallowed.
        If Asc(e.KeyChar) = Keys.Back Then Exit Sub
        If strAccept.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
End Class
