' Manages the entry tab for hotel room bookings of the voucher type in Me.Tag, for the chosen
' fiscal year and company. Tb_Refresh_Click loads the list into ds_trans, and Fill_All reads that
' table, so a refresh must come before any Fill_All. Fill_All picks one row through the table's
' DefaultView, queries that booking again with its joined names, fills the controls and locks
' them. Add, Edit and Delete each look up the user's right in the rights table first. Add and Edit
' then switch the form through SetRecordStatus and the shared AddorEdit flag. Revert and delete
' both reload the list before they refill the entry.
Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

#Region "functions"

    ''' <summary>
    ''' Removes every control in FlowLayoutPanel1 whose name contains "ROPanel". It returns at once
    ''' when there is none.
    ''' </summary>
    Private Sub dispose_ROPanel()
        For Each ctl As Control In FlowLayoutPanel1.Controls
            ' InStr gives 0 when the text is absent. So any control whose name holds ROPanel
            ' anywhere, not only as a prefix, is removed.
            If InStr(ctl.Name, "ROPanel") > 0 Then
                ' Disposing a control takes it out of the Controls collection, which breaks the
                ' running For Each. So each call stops after one removal and starts a new scan
                ' until no match is left.
                ctl.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

#End Region

#Region "Toolstrip"

    ''' <summary>
    ''' Delete_trans and revert_trans also call this directly, each with a fresh EventArgs. The rows
    ''' come back ordered by display_id, and a RowPosition in Fill_All counts in that order.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        ' Both combos must hold a numeric selection, because their values are pasted straight into
        ' the WHERE clause.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            ' Leaving here keeps whatever rows ds_trans already holds, so a later Fill_All still
            ' reads the previous list.
            Exit Sub
        End If

        ' The four move buttons are made visible on every refresh, whatever hid them before.
        Me.Move_First.Visible = True
        Me.Move_Last.Visible = True
        Me.Move_Next.Visible = True
        Me.Move_Previous.Visible = True
        ' This toggle and the one after the fill cancel out, so the toolbar hides only while the
        ' query runs and ends in its starting state.
        Me.Tb_Navigation.Visible = Not (Me.Tb_Navigation.Visible)

        ' The INNER JOIN to customer_type drops any booking whose Hotel_Id has no matching row, so
        ' such a booking never reaches the list or Fill_All. The party join adds no column.
        sqlCmd_trans = New MySql.Data.MySqlClient.MySqlCommand("SELECT hotelroom_trans.*,  travelagents.customer_name `Travelt Agent`,  hotels.customertype_name `Hotel` " _
                                                               & " FROM hotelroom_trans left outer JOIN customers travelagents ON hotelroom_trans.TravelAgent_Id = travelagents.customer_id " _
                                                               & " INNER JOIN customer_type hotels ON hotelroom_trans.Hotel_Id = hotels.customertype_id " _
                                                               & " Left Outer JOIN customers party ON hotelroom_trans.Party_Id = party.customer_id " _
                                                               & " WHERE hotelroom_trans.vouchertype_id = " & Me.Tag & " and hotelroom_trans.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue _
                                                               & " and hotelroom_trans.company_id=" & Cmb_Company.SelectedValue & " order by hotelroom_trans.display_id ASC", conn)
        da_trans.SelectCommand = sqlCmd_trans
        ' Reset drops the old tables and schema, so the fill builds a fresh table instead of
        ' merging into the previous company's or year's rows.
        ds_trans.Reset()
        ' After Reset this is the only table, so Fill_All's Tables(0) is this one, with no
        ' RowFilter left over from before.
        da_trans.Fill(ds_trans, "hotelroom_trans")

        Me.Tb_Navigation.Visible = Not (Me.Tb_Navigation.Visible)
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_trans()
    End Sub
    ''' <summary>
    ''' Writes nothing to hotelroom_trans. It only clears the entry, unlocks it and puts the next
    ''' ids into the two locked id boxes.
    ''' </summary>
    Private Sub Add_trans()

        ' If the user has no matching right, no row comes back and ExecuteScalar returns Nothing.
        ' CInt turns that into 0, so a missing right and a null right_id are both refused.
        Dim sqlCmd_rights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                                                                         & "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)  ) " _
                                                                         & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        sqlCmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i As Integer
        i = CInt(sqlCmd_rights.ExecuteScalar)
        If i = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The rights check runs first, so an unauthorised user is told so even when no company or
        ' year is chosen.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        ' From the list tab the form jumps to the entry tab. From any other tab it stays where it
        ' is.
        If Me.Tab_Main.SelectedTab Is Me.Tab_Main.TabPages.Item("Tab_mainList") Then
            Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages.Item("Tab_mainEntry")
        End If

        Blank_All()
        dispose_ROPanel()
        SetRecordStatus("unlock")
        Txt_Id.Text = NextAvailableID("hotelroom_trans", "hotelRoomTrans_id", "")
        ' display_id is numbered separately for each fiscal year, company and voucher type, while
        ' hotelRoomTrans_id is drawn from the whole table.
        Txt_DisplayId.Text = NextAvailableID("hotelroom_trans", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        ' AddorEdit is public, and it is the only record here of which mode the entry tab is in.
        ' revert_trans clears it to "".
        AddorEdit = "Add"

        Dt_TransDate.Focus()
    End Sub
    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_trans()
    End Sub

    ''' <summary>
    ''' Unlike Add_trans, it keeps the loaded values in the controls and only unlocks them, and it
    ''' does not check fiscal year or company. Tb_AutoAddSave calls it once per booking, so a user
    ''' without the Edit right sees the refusal once for each row.
    ''' </summary>
    Private Sub Edit_trans()

        Dim sqlCmd_rights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                                                                        & "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)  ) " _
                                                                         & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        sqlCmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i As Integer
        i = CInt(sqlCmd_rights.ExecuteScalar)
        If i = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' An empty Txt_Id means no booking is loaded, so there is nothing to edit.
        If Txt_Id.Text = "" Then
            Exit Sub
        End If
        If Me.Tab_Main.SelectedTab Is Me.Tab_Main.TabPages.Item("Tab_mainList") Then
            Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages.Item("Tab_mainEntry")
        End If
        dispose_ROPanel()
        SetRecordStatus("unlock")
        AddorEdit = "Edit"

        Dt_TransDate.Focus()
    End Sub
    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_trans()
    End Sub

    ''' <summary>
    ''' Needs the Delete right, a loaded booking in Txt_Id and both combos filled, checked in that
    ''' order. Only then does it ask for confirmation.
    ''' </summary>
    Private Sub Delete_trans()
        Dim sqlCmd_rights As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                                                                        & "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)  ) " _
                                                                         & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        sqlCmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i As Integer
        i = CInt(sqlCmd_rights.ExecuteScalar)
        If i = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Txt_Id.Text = "" Then
            Exit Sub
        End If

        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        ' Any answer other than Yes leaves the record untouched.
        Dim result As Integer = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            ' The row is picked by hotelRoomTrans_id alone. MyConvertToDecimal turns the text box
            ' into the number written into the statement.
            ExecuteQuery("delete from hotelroom_trans where hotelRoomTrans_id=" & MyConvertToDecimal(Txt_Id.Text))
            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After the reload, Fill_All gets trans_Id 0 and Display_Id 0, which clears the
            ' RowFilter, so RowPosition indexes the whole refreshed list. With four rows left and
            ' RowPosition 4, the range check blanks the entry.
            Dim e As New System.EventArgs
            ' The list is reloaded before Fill_All, so the row lookup runs against data that no
            ' longer holds the deleted record.
            Tb_Refresh_Click(Me, e)
            ' CInt throws OverflowException if RowPosition is outside the Integer range.
            Fill_All(0, CInt(RowPosition), 0)
        End If
    End Sub

    Private Sub revert_trans()
        Dim e As New System.EventArgs
        ' The list is reloaded before the entry is refilled from the id still held in Txt_Id,
        ' which throws away unsaved edits.
        Tb_Refresh_Click(Me, e)
        ' AddorEdit is cleared before the refill, so from here on the form counts as neither
        ' adding nor editing.
        AddorEdit = ""
        Fill_All(Common.MyConvertToDecimal(Txt_Id.Text), 0, 0)
        ' Fill_All can return without locking: when Txt_Id holds an id with no row in the reloaded
        ' list, or when the Search right is missing. So this call is what puts the form back in
        ' the locked state.
        SetRecordStatus("lock")
    End Sub
#End Region


    ''' <summary>
    ''' Needs ds_trans filled by Tb_Refresh_Click. A positive trans_Id filters by hotelRoomTrans_id
    ''' and wins over Display_Id, and both 0 clears the filter. RowPosition then indexes the
    ''' filtered view, so Fill_All(0, 0, 12) loads the first booking numbered 12. The RowFilter
    ''' stays on the DefaultView after the return.
    ''' </summary>
    Private Sub Fill_All(ByVal trans_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        ' Without both numeric selections it returns at once, leaving the controls and the record
        ' status unchanged.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim sqlCmd_access As MySql.Data.MySqlClient.MySqlCommand
        sqlCmd_access = New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sqlCmd_access.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_access.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' Here the implicit conversion, not CInt, turns a missing row (Nothing) into 0.
        Dim HasRights As Integer = sqlCmd_access.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If trans_Id > 0 Then
            ds_trans.Tables(0).DefaultView.RowFilter = "hotelRoomTrans_id=" & trans_Id
        ElseIf Display_Id > 0 Then
            ds_trans.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_trans.Tables(0).DefaultView.RowFilter = ""
        End If

        ' An empty view, a negative RowPosition or one past the last row all blank the entry and
        ' return before the final lock, so the record status stays as it was.
        If ds_trans.Tables(0).DefaultView.Count = 0 Then
            Blank_All()
            Exit Sub
        End If
        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If
        If RowPosition > ds_trans.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If

        ' Both toolbars flip here and flip back after the controls are filled. If a line in
        ' between throws, they stay flipped.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible : Tb_Main.Visible = Not Tb_Main.Visible
        Dim sqlCmd_trans_detail As New MySql.Data.MySqlClient.MySqlCommand
        Dim ds_trans_detail As New DataSet
        Dim da_trans_detail As New MySql.Data.MySqlClient.MySqlDataAdapter

        ' The booking is fetched again by the id in the chosen view row, because the list query
        ' lacks the Party and RoomType names shown here.
        sqlCmd_trans_detail = New MySql.Data.MySqlClient.MySqlCommand("SELECT hotelroom_trans.*,  travelagents.customer_name `Travelt Agent`,  party.customer_name `Party`, roomtypes.customertype_name `RoomType` " & _
                 " FROM hotelroom_trans Left Outer JOIN customers travelagents ON hotelroom_trans.TravelAgent_Id = travelagents.customer_id " & _
                 " Left Outer JOIN customers Party ON hotelroom_trans.party_Id = party.customer_id " & _
                 " Left Outer JOIN customer_type roomtypes ON hotelroom_trans.RoomType_Id = roomtypes.customertype_id " & _
                 " WHERE hotelroom_trans.hotelRoomTrans_id =" & ds_trans.Tables(0).DefaultView.Item(RowPosition).Item("hotelRoomTrans_id"), conn)

        da_trans_detail.SelectCommand = sqlCmd_trans_detail
        ds_trans_detail.Reset() : da_trans_detail.Fill(ds_trans_detail, "hotelroom_trans")

        ' Only the first row of the detail result is read.
        With ds_trans_detail.Tables(0).DefaultView.Item(0)
            RecordOwner_UserId = .Item("Owner_Id")
            Txt_Id.Text = .Item("hotelRoomTrans_id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_TransDate.Value = .Item("dated")
            Txt_Remarks.Text = .Item("Remarks")
            SlcMultiCombo_TravelAgent.MyId = .Item("TravelAgent_Id")
            ' Only the three joined name columns are checked for DBNull. Every other column is
            ' assigned as it comes.
            SlcMultiCombo_TravelAgent.MyText = IIf(IsDBNull(.Item("Travelt Agent")), "", .Item("Travelt Agent"))
            SlcMultiCombo_Party.MyId = .Item("Party_Id")
            SlcMultiCombo_Party.MyText = IIf(IsDBNull(.Item("Party")), "", .Item("Party"))
            ShowComboText(Cmb_Hotel, .Item("Hotel_Id"))
            SlcMultiCombo_RoomType.MyId = .Item("RoomType_Id")
            SlcMultiCombo_RoomType.MyText = IIf(IsDBNull(.Item("RoomType")), "", .Item("RoomType"))
            Txt_GuestName.Text = .Item("Guest_Name")
            Txt_ConfirmationCode.Text = .Item("ConfirmationCode")
            Dt_StayFrom.Value = .Item("Stay_From")
            Dt_StayTo.Value = .Item("Stay_Upto")
            ' Quantity and rate are shown without their sign, so a stored -2 appears as 2.
            Txt_HotelRoomQty.Text = Math.Abs(.Item("RoomQty"))
            Txt_HotelRate.Text = MyConvertToCurrency_X(Math.Abs(.Item("RoomRate")), 2)
            ShowComboText(Cmb_Currency, .Item("currency_id"))
        End With
        Tb_Navigation.Visible = Not Tb_Navigation.Visible : Tb_Main.Visible = Not Tb_Main.Visible
        ' Every successful load ends locked, which is why Tb_AutoAddSave calls Edit_trans after
        ' each Fill_All rather than before.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Takes "lock" for viewing or "unlock" for entry, and any other string changes nothing. Txt_Id
    ''' and Txt_DisplayId stay locked in both states, since their values come from Add_trans or
    ''' Fill_All.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                LockTextbox(Txt_Id)
                Dt_TransDate.Enabled = False
                LockTextbox(Txt_DisplayId)
                LockTextbox(Txt_Remarks)
                SlcMultiCombo_Party.Enabled = False
                SlcMultiCombo_TravelAgent.Enabled = False
                Cmb_Hotel.Enabled = False
                SlcMultiCombo_RoomType.Enabled = False
                LockTextbox(Txt_GuestName)
                LockTextbox(Txt_ConfirmationCode)
                LockTextbox(Txt_HotelRoomQty)
                LockTextbox(Txt_HotelRate)
                Cmb_Currency.Enabled = False
                Dt_StayFrom.Enabled = False
                Dt_StayTo.Enabled = False

                ' View mode shows the record commands and hides Revert and Save. The unlock case
                ' below does the opposite.
                Tb_Add.Visible = True : Tb_Delete.Visible = True : Tb_Edit.Visible = True : Tb_find.Visible = True : Tb_Revert.Visible = False : Tb_Save.Visible = False : Tb_Print.Visible = True
                ' This sets the navigation bar visible outright, whatever state Fill_All's toggles
                ' left it in.
                Tb_Navigation.Visible = True

            Case "unlock"
                ' Entering entry mode first removes any ROPanel controls from FlowLayoutPanel1.
                dispose_ROPanel()
                LockTextbox(Txt_Id)
                Dt_TransDate.Enabled = True
                LockTextbox(Txt_DisplayId)
                UnLockTextbox(Txt_Remarks)
                SlcMultiCombo_Party.Enabled = True
                SlcMultiCombo_TravelAgent.Enabled = True
                Cmb_Hotel.Enabled = True
                SlcMultiCombo_RoomType.Enabled = True
                UnLockTextbox(Txt_GuestName)
                UnLockTextbox(Txt_ConfirmationCode)
                UnLockTextbox(Txt_HotelRoomQty)
                UnLockTextbox(Txt_HotelRate)
                Cmb_Currency.Enabled = True
                Dt_StayFrom.Enabled = True
                Dt_StayTo.Enabled = True

                Tb_Add.Visible = False : Tb_Delete.Visible = False : Tb_Edit.Visible = False : Tb_find.Visible = False : Tb_Revert.Visible = True : Tb_Save.Visible = True : Tb_Print.Visible = False
                ' Navigation is hidden while the entry is unlocked, so moving to another booking
                ' is not offered until the form is locked again.
                Tb_Navigation.Visible = False
        End Select
    End Sub
End Class
