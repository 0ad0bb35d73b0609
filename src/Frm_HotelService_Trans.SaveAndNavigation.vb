' Validates the booking entry and writes it to hotelroom_trans, as an insert or an update
' depending on AddorEdit. It builds the SQL by concatenating prepared column literals. After
' saving it clears AddorEdit, refreshes, reloads the saved row through Fill_All and locks the
' form. The navigation buttons share RowPosition, an index into ds_trans's default view, and load
' that row through Fill_All's second argument.
Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    Private Sub save_trans()
        ' An empty Txt_Id ends the method with no message and no save, and SetRecordStatus is not
        ' reached either.
        If Txt_Id.Text = "" Then
        ElseIf MyConvertToDecimal(SlcMultiCombo_RoomType.MyId) = 0 Or Cmb_Hotel.SelectedIndex = -1 Or Cmb_Currency.SelectedIndex = -1 Then
            MsgBox("Please select proper value from dropdown list")
        ElseIf IsNumeric(Txt_HotelRate.Text) = False Or IsNumeric(Txt_HotelRoomQty.Text) = False Then
            MsgBox("Incorrect value entered (rate or qty)")
        Else
            ' Any other AddorEdit value, such as an empty one, saves nothing but still falls
            ' through to the lock below.
            Select Case AddorEdit
                Case "Add"
                    ' Both ids are written into the text boxes before the array is built, because
                    ' the array and Detail read them back. The display id is scoped by fiscal
                    ' year, company and voucher type, so each combination keeps its own numbering.
                    Txt_Id.Text = NextAvailableID("hotelroom_trans", "hotelRoomTrans_id", "")
                    Txt_DisplayId.Text = NextAvailableID("hotelroom_trans", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                    ' Row 0 holds column names and row 1 holds SQL-ready literals. The bounds
                    ' allow indexes up to 2 and 22, but the loop below uses only columns 0 to 21.
                    Dim arr(2, 22) As String
                    arr(0, 0) = "hotelRoomTrans_id" : arr(1, 0) = MyConvertToDecimal(Txt_Id.Text)
                    arr(0, 1) = "VoucherType_Id" : arr(1, 1) = Me.Tag
                    arr(0, 2) = "fiscalYear_id" : arr(1, 2) = Cmb_FiscalYear.SelectedValue
                    arr(0, 3) = "company_id" : arr(1, 3) = Cmb_Company.SelectedValue
                    arr(0, 4) = "Owner_Id" : arr(1, 4) = CurrentUser_Id
                    arr(0, 5) = "Display_Id" : arr(1, 5) = MyConvertToDecimal(Txt_DisplayId.Text)
                    ' Dates and text are wrapped in single quotes here because row 1 is pasted
                    ' straight into the SQL.
                    arr(0, 6) = "dated" : arr(1, 6) = "'" & MySqlDateTime(Dt_TransDate.Value) & "'"
                    ' Backslashes are doubled, and apostrophes become backticks so they cannot
                    ' close the quoted literal; O'Neil is stored as O`Neil.
                    arr(0, 7) = "Remarks" : arr(1, 7) = "'" & Replace(Replace(Txt_Remarks.Text, "\", "\\"), "'", "`") & "'"
                    ' No agent selected, which is an empty MyId, is stored as 0. Party uses the
                    ' same rule.
                    arr(0, 8) = "TravelAgent_Id" : arr(1, 8) = IIf(SlcMultiCombo_TravelAgent.MyId = "", 0, SlcMultiCombo_TravelAgent.MyId)
                    arr(0, 9) = "Hotel_Id" : arr(1, 9) = Cmb_Hotel.SelectedValue
                    arr(0, 10) = "Party_Id" : arr(1, 10) = IIf(SlcMultiCombo_Party.MyId = "", 0, SlcMultiCombo_Party.MyId)
                    arr(0, 11) = "RoomType_Id" : arr(1, 11) = MyConvertToDecimal(SlcMultiCombo_RoomType.MyId)
                    ' When TransPositive is not 1 the quantity is stored negated, so 3 rooms
                    ' become -3. The search grid shows abs(RoomQty).
                    arr(0, 12) = "RoomQty" : arr(1, 12) = IIf(TransPositive = 1, MyConvertToDecimal(Txt_HotelRoomQty.Text), 0 - MyConvertToDecimal(Txt_HotelRoomQty.Text))
                    arr(0, 13) = "RoomDays" : arr(1, 13) = MyConvertToDecimal(Txt_HotelDays.Text)
                    arr(0, 14) = "RoomRate" : arr(1, 14) = MyConvertToDecimal(Txt_HotelRate.Text)
                    arr(0, 15) = "RoomAmount" : arr(1, 15) = MyConvertToDecimal(Txt_HotelAmount.Text)
                    arr(0, 16) = "Stay_From" : arr(1, 16) = "'" & MySqlDateTime(Dt_StayFrom.Value) & "'"
                    arr(0, 17) = "Stay_Upto" : arr(1, 17) = "'" & MySqlDateTime(Dt_StayTo.Value) & "'"
                    arr(0, 18) = "Guest_Name" : arr(1, 18) = "'" & Replace(Replace(Txt_GuestName.Text, "\", "\\"), "'", "`") & "'"
                    arr(0, 19) = "ConfirmationCode" : arr(1, 19) = "'" & Replace(Replace(Txt_ConfirmationCode.Text, "\", "\\"), "'", "`") & "'"
                    arr(0, 20) = "currency_id" : arr(1, 20) = Cmb_Currency.SelectedValue
                    ' Detail is a readable summary built from the form's current text, with dates
                    ' formatted as, for example, "04 March 2024". It gets the same quote escaping.
                    arr(0, 21) = "Detail" : arr(1, 21) = "'" & Replace(Replace("Transaction: " & Lbl_FormCaption.Text & " # " & Txt_DisplayId.Text & vbCrLf & _
                                                                "Hotel Name: " & Cmb_Hotel.Text & vbCrLf & _
                                                                "Guest Name: " & Txt_GuestName.Text & vbCrLf & _
                                                                "Room Type: " & SlcMultiCombo_RoomType.MyText & vbCrLf & _
                                                                "Rooms Qty: " & Txt_HotelRoomQty.Text & vbCrLf & _
                                                                "Check-in: " & Dt_StayFrom.Value.ToString("dd MMMM yyyy") & vbCrLf & _
                                                                "Check-out: " & Dt_StayTo.Value.ToString("dd MMMM yyyy") & vbCrLf & _
                                                                "NTS: " & Txt_HotelDays.Text & vbCrLf & _
                                                                "Rate: " & Txt_HotelRate.Text & vbCrLf & _
                                                                "CC: " & Txt_ConfirmationCode.Text, "\", "\\"), "'", "`") & "'"
                    Dim field As String = ""
                    Dim value As String = ""
                    ' Each pass appends with a leading comma except the first, giving field
                    ' "hotelRoomTrans_id,VoucherType_Id,..." and value "12,3,...". The two lists
                    ' stay aligned by index.
                    For i As Int32 = 0 To 21
                        field = field & IIf(field = "", "", ",") & arr(0, i)
                        value = value & IIf(value = "", "", ",") & arr(1, i)
                    Next
                    ExecuteQuery("insert into hotelroom_trans (" & field & ") values (" & value & ")")
                    ' AddorEdit is cleared before the refresh and reload so the form leaves add
                    ' mode. The reload uses the new Txt_Id.
                    AddorEdit = ""
                    Tb_Refresh_Click(Me, Nothing)
                    Fill_All(CInt(MyConvertToDecimal(Txt_Id.Text)), 0, 0)
                Case "Edit"
                    Dim arr(2, 22) As String
                    ' Edit rewrites every column, including the id and the display id taken from
                    ' the text boxes. Owner_Id becomes the user doing the edit.
                    arr(0, 0) = "hotelRoomTrans_id" : arr(1, 0) = MyConvertToDecimal(Txt_Id.Text)
                    arr(0, 1) = "VoucherType_Id" : arr(1, 1) = Me.Tag
                    arr(0, 2) = "fiscalYear_id" : arr(1, 2) = Cmb_FiscalYear.SelectedValue
                    arr(0, 3) = "company_id" : arr(1, 3) = Cmb_Company.SelectedValue
                    arr(0, 4) = "Owner_Id" : arr(1, 4) = CurrentUser_Id
                    arr(0, 5) = "Display_Id" : arr(1, 5) = MyConvertToDecimal(Txt_DisplayId.Text)
                    arr(0, 6) = "dated" : arr(1, 6) = "'" & MySqlDateTime(Dt_TransDate.Value) & "'"
                    arr(0, 7) = "Remarks" : arr(1, 7) = "'" & Replace(Replace(Txt_Remarks.Text, "\", "\\"), "'", "`") & "'"
                    arr(0, 8) = "TravelAgent_Id" : arr(1, 8) = IIf(SlcMultiCombo_TravelAgent.MyId = "", 0, SlcMultiCombo_TravelAgent.MyId)
                    arr(0, 9) = "Hotel_Id" : arr(1, 9) = Cmb_Hotel.SelectedValue
                    arr(0, 10) = "Party_Id" : arr(1, 10) = IIf(SlcMultiCombo_Party.MyId = "", 0, SlcMultiCombo_Party.MyId)
                    arr(0, 11) = "RoomType_Id" : arr(1, 11) = MyConvertToDecimal(SlcMultiCombo_RoomType.MyId)
                    arr(0, 12) = "RoomQty" : arr(1, 12) = IIf(TransPositive = 1, MyConvertToDecimal(Txt_HotelRoomQty.Text), 0 - MyConvertToDecimal(Txt_HotelRoomQty.Text))
                    arr(0, 13) = "RoomDays" : arr(1, 13) = MyConvertToDecimal(Txt_HotelDays.Text)
                    arr(0, 14) = "RoomRate" : arr(1, 14) = MyConvertToDecimal(Txt_HotelRate.Text)
                    arr(0, 15) = "RoomAmount" : arr(1, 15) = MyConvertToDecimal(Txt_HotelAmount.Text)
                    arr(0, 16) = "Stay_From" : arr(1, 16) = "'" & MySqlDateTime(Dt_StayFrom.Value) & "'"
                    arr(0, 17) = "Stay_Upto" : arr(1, 17) = "'" & MySqlDateTime(Dt_StayTo.Value) & "'"
                    arr(0, 18) = "Guest_Name" : arr(1, 18) = "'" & Replace(Replace(Txt_GuestName.Text, "\", "\\"), "'", "`") & "'"
                    arr(0, 19) = "ConfirmationCode" : arr(1, 19) = "'" & Replace(Replace(Txt_ConfirmationCode.Text, "\", "\\"), "'", "`") & "'"
                    arr(0, 20) = "currency_id" : arr(1, 20) = Cmb_Currency.SelectedValue
                    arr(0, 21) = "Detail" : arr(1, 21) = "'" & Replace(Replace("Transaction: " & Lbl_FormCaption.Text & " # " & Txt_DisplayId.Text & vbCrLf & _
                                                                "Hotel Name: " & Cmb_Hotel.Text & vbCrLf & _
                                                                "Guest Name: " & Txt_GuestName.Text & vbCrLf & _
                                                                "Room Type: " & SlcMultiCombo_RoomType.MyText & vbCrLf & _
                                                                "Rooms Qty: " & Txt_HotelRoomQty.Text & vbCrLf & _
                                                                "Check-in: " & Dt_StayFrom.Value.ToString("dd MMMM yyyy") & vbCrLf & _
                                                                "Check-out: " & Dt_StayTo.Value.ToString("dd MMMM yyyy") & vbCrLf & _
                                                                "NTS: " & Txt_HotelDays.Text & vbCrLf & _
                                                                "Rate: " & Txt_HotelRate.Text & vbCrLf & _
                                                                "CC: " & Txt_ConfirmationCode.Text, "\", "\\"), "'", "`") & "'"
                    Dim field As String = ""
                    For i As Int32 = 0 To 21
                        ' Pairs are joined as "hotelRoomTrans_id=12,VoucherType_Id=3,..." using
                        ' the same literals as the insert.
                        field = field & IIf(field = "", "", ",") & arr(0, i) & "=" & arr(1, i)
                    Next
                    ' The update targets only the row whose id is in Txt_Id.
                    ExecuteQuery("update hotelroom_trans set " & field & " where hotelRoomTrans_id=" & MyConvertToDecimal(Txt_Id.Text))
                    AddorEdit = ""
                    Tb_Refresh_Click(Me, Nothing)
                    Fill_All(CInt(MyConvertToDecimal(Txt_Id.Text)), 0, 0)
            End Select
            ' Runs after both Add and Edit, and also after an unmatched AddorEdit.
            SetRecordStatus("lock")
        End If
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_trans()
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_trans()
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' Fill_All is given 0 as its first argument and the view position as its second, so it
        ' loads by position.
        RowPosition = 0
        Fill_All(0, CInt(RowPosition), 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' The position is decremented first. Going below 0 shows the message and restores the
        ' position to 0 without reloading.
        RowPosition -= 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, CInt(RowPosition), 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition += 1
        ' With 10 rows the last index is 9, so stepping to 10 shows the message and puts
        ' RowPosition back to 9.
        If RowPosition > ds_trans.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_trans.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, CInt(RowPosition), 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' If the view is empty, Count - 1 makes RowPosition -1, and that is passed to Fill_All.
        RowPosition = ds_trans.Tables(0).DefaultView.Count - 1
        Fill_All(0, CInt(RowPosition), 0)
    End Sub
End Class
