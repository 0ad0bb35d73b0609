' Saves a transport booking as one row of hotelroom_trans and lets the user step through loaded
' records. save_trans builds matching column-name and SQL-literal lists from the form controls. It
' either inserts a new row or updates the current one, depending on AddorEdit, then refreshes,
' reloads the saved row through Fill_All and locks the form. The navigation handlers share
' RowPosition, keep it inside the bounds of ds_trans.Tables(0).DefaultView, and pass it to
' Fill_All with an id of 0.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class Frm_TransportService_Trans
    Inherits System.Windows.Forms.Form

    Private Sub save_trans()
        ' An empty Txt_Id makes the save return silently, with no message and no lock.
        If Txt_Id.Text = "" Then Exit Sub
        If Cmb_Currency.SelectedIndex = -1 Then
            MsgBox("Invalid Currency")
            Exit Sub
        End If
        ' This check runs before MyConvertToDecimal reads the rate, both for the RoomRate column
        ' and for the Detail text.
        If IsNumeric(Txt_TransportRate.Text) = False Then
            MsgBox("Invalid Rate")
            Exit Sub
        End If

        ' Only "Add" and "Edit" write to the database. Any other value skips both branches but
        ' still reaches the lock at the end.
        Select Case AddorEdit
            Case "Add"

                ' Txt_Id is overwritten before the row is built, so the insert and the later
                ' Fill_All both use the new id. The display id is numbered within the selected
                ' fiscal year, company and voucher type (Me.Tag).
                Txt_Id.Text = NextAvailableID("hotelroom_trans", "hotelRoomTrans_id", "")
                Txt_DisplayId.Text = NextAvailableID("hotelroom_trans", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                ' Row 0 of mat holds column names and row 1 holds the text pasted into the SQL.
                ' Only columns 0 to 20 are filled and read.
                Dim mat(2, 21) As String
                mat(0, 0) = "hotelRoomTrans_id" : mat(1, 0) = MyConvertToDecimal(Txt_Id.Text)
                mat(0, 1) = "VoucherType_Id" : mat(1, 1) = Me.Tag
                mat(0, 2) = "fiscalYear_id" : mat(1, 2) = Cmb_FiscalYear.SelectedValue
                mat(0, 3) = "company_id" : mat(1, 3) = Cmb_Company.SelectedValue
                mat(0, 4) = "Owner_Id" : mat(1, 4) = CurrentUser_Id
                mat(0, 5) = "Display_Id" : mat(1, 5) = MyConvertToDecimal(Txt_DisplayId.Text)
                ' Text and date values carry their own single quotes because row 1 goes into the
                ' statement unchanged. Ids and decimals are left bare.
                mat(0, 6) = "dated" : mat(1, 6) = "'" & MySqlDateTime(Dt_TransDate.Value) & "'"
                mat(0, 7) = "Remarks" : mat(1, 7) = "'" & SqlText(Txt_Remarks.Text) & "'"
                ' An empty selection is stored as 0.
                mat(0, 8) = "TravelAgent_Id" : mat(1, 8) = IIf(SlcMultiCombo_TravelAgent.MyId = "", 0, SlcMultiCombo_TravelAgent.MyId)
                mat(0, 9) = "Party_Id" : mat(1, 9) = IIf(SlcMultiCombo_Party.MyId = "", 0, SlcMultiCombo_Party.MyId)
                mat(0, 10) = "Guest_Name" : mat(1, 10) = "'" & SqlText(Txt_GuestName.Text) & "'"
                mat(0, 11) = "Guest_Number" : mat(1, 11) = "'" & SqlText(Txt_GuestContact.Text) & "'"
                mat(0, 12) = "Vehicle" : mat(1, 12) = "'" & SqlText(Txt_Vehicle.Text) & "'"
                mat(0, 13) = "Destination" : mat(1, 13) = "'" & SqlText(Txt_Destination.Text) & "'"
                mat(0, 14) = "Driver_Name" : mat(1, 14) = "'" & SqlText(Txt_DriverName.Text) & "'"
                mat(0, 15) = "Driver_Number" : mat(1, 15) = "'" & SqlText(Txt_DriverContact.Text) & "'"
                mat(0, 16) = "RoomRate" : mat(1, 16) = MyConvertToDecimal(Txt_TransportRate.Text)
                mat(0, 17) = "Stay_From" : mat(1, 17) = "'" & MySqlDateTime(Dt_TransportDateTime.Value) & "'"
                mat(0, 18) = "Stay_Upto" : mat(1, 18) = "'" & MySqlDateTime(Dt_PickupDateTime.Value) & "'"
                mat(0, 19) = "currency_id" : mat(1, 19) = Cmb_Currency.SelectedValue
                ' Detail is a readable multi-line summary that is escaped once as a whole. The
                ' pickup time uses "HH mm", so 14:05 becomes "14 05".
                mat(0, 20) = "Detail" : mat(1, 20) = "'" & SqlText("Transaction: " & Lbl_FormCaption.Text & " # " & Txt_DisplayId.Text & vbCrLf & "Guest Name: " & Txt_GuestName.Text & " " & Txt_GuestContact.Text & vbCrLf & "Destination: " & Txt_Destination.Text & vbCrLf & "Vehicle: " & Txt_Vehicle.Text & vbCrLf & "Driver: " & Txt_DriverName.Text & " " & Txt_DriverContact.Text & vbCrLf & "Transport Date: " & Dt_TransportDateTime.Value.ToString("dd MMMM yyyy") & vbCrLf & "Pickup Time: " & Dt_PickupDateTime.Value.ToString("HH mm") & vbCrLf & "Rate: " & MyConvertToCurrency_X(MyConvertToDecimal(Txt_TransportRate.Text), 0)) & "'"

                Dim WithInQuery As String = ""
                Dim WithOutQuery As String = ""
                ' Both lists are appended in the same order, so the i-th name matches the i-th
                ' value. After two passes the names read "hotelRoomTrans_id,VoucherType_Id".
                For I As Integer = 0 To 20
                    WithInQuery = WithInQuery & IIf(WithInQuery = "", "", ",") & mat(0, I)
                    WithOutQuery = WithOutQuery & IIf(WithOutQuery = "", "", ",") & mat(1, I)
                Next

                ExecuteQuery("insert into hotelroom_trans (" & WithInQuery & ") values (" & WithOutQuery & ")")

                ' The mode is cleared before the refresh. Fill_All then loads the saved row by its
                ' new id.
                AddorEdit = ""
                Tb_Refresh_Click(Me, Nothing)
                Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)

            Case "Edit"

                ' Edit builds the same 21 pairs but keeps the loaded Txt_Id and Txt_DisplayId, so
                ' the key column is set to its current value.
                Dim mat(2, 21) As String
                mat(0, 0) = "hotelRoomTrans_id" : mat(1, 0) = MyConvertToDecimal(Txt_Id.Text)
                mat(0, 1) = "VoucherType_Id" : mat(1, 1) = Me.Tag
                mat(0, 2) = "fiscalYear_id" : mat(1, 2) = Cmb_FiscalYear.SelectedValue
                mat(0, 3) = "company_id" : mat(1, 3) = Cmb_Company.SelectedValue
                mat(0, 4) = "Owner_Id" : mat(1, 4) = CurrentUser_Id
                mat(0, 5) = "Display_Id" : mat(1, 5) = MyConvertToDecimal(Txt_DisplayId.Text)
                mat(0, 6) = "dated" : mat(1, 6) = "'" & MySqlDateTime(Dt_TransDate.Value) & "'"
                mat(0, 7) = "Remarks" : mat(1, 7) = "'" & SqlText(Txt_Remarks.Text) & "'"
                mat(0, 8) = "TravelAgent_Id" : mat(1, 8) = IIf(SlcMultiCombo_TravelAgent.MyId = "", 0, SlcMultiCombo_TravelAgent.MyId)
                mat(0, 9) = "Party_Id" : mat(1, 9) = IIf(SlcMultiCombo_Party.MyId = "", 0, SlcMultiCombo_Party.MyId)
                mat(0, 10) = "Guest_Name" : mat(1, 10) = "'" & SqlText(Txt_GuestName.Text) & "'"
                mat(0, 11) = "Guest_Number" : mat(1, 11) = "'" & SqlText(Txt_GuestContact.Text) & "'"
                mat(0, 12) = "Vehicle" : mat(1, 12) = "'" & SqlText(Txt_Vehicle.Text) & "'"
                mat(0, 13) = "Destination" : mat(1, 13) = "'" & SqlText(Txt_Destination.Text) & "'"
                mat(0, 14) = "Driver_Name" : mat(1, 14) = "'" & SqlText(Txt_DriverName.Text) & "'"
                mat(0, 15) = "Driver_Number" : mat(1, 15) = "'" & SqlText(Txt_DriverContact.Text) & "'"
                mat(0, 16) = "RoomRate" : mat(1, 16) = MyConvertToDecimal(Txt_TransportRate.Text)
                mat(0, 17) = "Stay_From" : mat(1, 17) = "'" & MySqlDateTime(Dt_TransportDateTime.Value) & "'"
                mat(0, 18) = "Stay_Upto" : mat(1, 18) = "'" & MySqlDateTime(Dt_PickupDateTime.Value) & "'"
                mat(0, 19) = "currency_id" : mat(1, 19) = Cmb_Currency.SelectedValue
                mat(0, 20) = "Detail" : mat(1, 20) = "'" & SqlText("Transaction: " & Lbl_FormCaption.Text & " # " & Txt_DisplayId.Text & vbCrLf & "Guest Name: " & Txt_GuestName.Text & " " & Txt_GuestContact.Text & vbCrLf & "Destination: " & Txt_Destination.Text & vbCrLf & "Vehicle: " & Txt_Vehicle.Text & vbCrLf & "Driver: " & Txt_DriverName.Text & " " & Txt_DriverContact.Text & vbCrLf & "Transport Date: " & Dt_TransportDateTime.Value.ToString("dd MMMM yyyy") & vbCrLf & "Pickup Time: " & Dt_PickupDateTime.Value.ToString("HH mm") & vbCrLf & "Rate: " & MyConvertToCurrency_X(MyConvertToDecimal(Txt_TransportRate.Text), 0)) & "'"

                Dim withQuery As String = ""

                For I As Integer = 0 To 20
                    ' Each pass adds "name=value", giving for example
                    ' "hotelRoomTrans_id=12,VoucherType_Id=3".
                    withQuery = withQuery & IIf(withQuery = "", "", ",") & mat(0, I) & "=" & mat(1, I)
                Next

                ExecuteQuery("update hotelroom_trans set " & withQuery & " where hotelRoomTrans_id=" & MyConvertToDecimal(Txt_Id.Text))

                AddorEdit = ""
                Tb_Refresh_Click(Me, Nothing)
                Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        End Select
        ' This runs after either branch, and also when AddorEdit held no recognised value.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Apostrophes become backticks first, so "O'Neil" is stored as "O`Neil". EscapeString then
    ''' escapes the remaining special characters, and the If fallback supplies an empty string when
    ''' Replace yields Nothing.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(Replace(value, "'", "`"), ""))
    End Function

    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_trans()
    End Sub
    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_trans()
    End Sub
    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' Jumps to index 0 of the current view. Passing 0 as the id makes Fill_All use the row
        ' position.
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub
    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        RowPosition = RowPosition - 1
        ' Stepping before the first row shows a message and restores 0 without reloading, so the
        ' displayed record stays as it was.
        If RowPosition < 0 Then
            MsgBox("No previous records found", , "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub
    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' With 5 rows, moving from index 4 gives 5, which is greater than 4. The message shows and
        ' the position returns to 4. On an empty view the clamp sets it to -1.
        If RowPosition > ds_trans.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", , "Belralix Accounting")
            RowPosition = ds_trans.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub
    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' On an empty view this passes -1 to Fill_All.
        RowPosition = ds_trans.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

End Class
