' Loads, shows and switches the editing state of transport-service records kept in
' hotelroom_trans, for the voucher type in the form's Tag and the chosen company and fiscal year.
' Tb_Refresh_Click fills the shared ds_trans list. Fill_All filters that list, picks one row by
' position, queries the full record with travel agent and party names, and copies it into the
' entry controls. Add, Edit and Delete each check the user's right for that access type first.
' They then move the form between the locked viewing state and the unlocked editing state through
' SetRecordStatus, and set AddorEdit. After a delete or revert the list is reloaded before
' Fill_All runs, because Fill_All reads only from ds_trans.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_TransportService_Trans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' trans_Id wins over Display_Id when both are positive, and RowPosition indexes the filtered
    ''' view. For example, Fill_All(15, 0, 0) filters to id 15 and shows row 0. Fill_All(0, 2, 0)
    ''' clears the filter and shows the third record in display_id order, the order Tb_Refresh_Click
    ''' loads them in.
    ''' </summary>
    Private Sub Fill_All(ByVal trans_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)

        ' If no company or fiscal year is selected, the method leaves silently and the controls
        ' keep their current values.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim sqlCmd_access As MySqlCommand
        ' If the user has no matching rights row, ExecuteScalar returns Nothing, and that converts
        ' to 0 on assignment to an Integer. A null right_id also becomes 0 through ifnull, so both
        ' cases are refused below.
        sqlCmd_access = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='" & ("Search") & "'))", conn)
        sqlCmd_access.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_access.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = sqlCmd_access.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' An empty filter string shows every loaded row.
        If trans_Id > 0 Then
            ds_trans.Tables(0).DefaultView.RowFilter = "hotelRoomTrans_id=" & trans_Id
        ElseIf Display_Id > 0 Then
            ds_trans.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_trans.Tables(0).DefaultView.RowFilter = ""
        End If

        ' Each of the three guards blanks the form instead of indexing past the view. With 3
        ' matching rows, positions 0 to 2 load, while -1 or 3 both blank the form.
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

        ' The two toolbars are hidden while the record loads and shown again by the matching
        ' toggle below, so these two lines must stay paired.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible : Tb_Main.Visible = Not Tb_Main.Visible
        Dim sqlCmd_trans_detail As New MySqlCommand
        Dim ds_trans_detail As New DataSet
        Dim da_trans_detail As New MySqlDataAdapter

        ' The customers table is joined twice under different aliases. The `Travelt Agent` and
        ' `Party` aliases must match the column names read below. The outer joins keep a record
        ' that has no agent or party.
        sqlCmd_trans_detail = New MySqlCommand("SELECT hotelroom_trans.*,  travelagents.customer_name `Travelt Agent`,  party.customer_name `Party` " & _
                 " FROM hotelroom_trans Left Outer JOIN customers travelagents ON hotelroom_trans.TravelAgent_Id = travelagents.customer_id " & _
                 " Left Outer JOIN customers Party ON hotelroom_trans.party_Id = party.customer_id " & _
                 " WHERE hotelroom_trans.hotelRoomTrans_id =" & ds_trans.Tables(0).DefaultView.Item(RowPosition).Item("hotelRoomTrans_id"), conn)

        da_trans_detail.SelectCommand = sqlCmd_trans_detail
        ds_trans_detail.Reset() : da_trans_detail.Fill(ds_trans_detail, "hotelroom_trans")

        ' Keeps the owner id of the shown record in form-level state.
        RecordOwner_UserId = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Owner_Id")
        Txt_Id.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("hotelRoomTrans_id")
        Txt_DisplayId.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("display_id")
        Dt_TransDate.Value = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("dated")
        Txt_Remarks.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Remarks")
        SlcMultiCombo_TravelAgent.MyId = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("TravelAgent_Id")
        SlcMultiCombo_TravelAgent.MyText = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Travelt Agent")
        SlcMultiCombo_Party.MyId = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Party_Id")
        SlcMultiCombo_Party.MyText = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Party")
        Txt_GuestName.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Guest_Name")
        Txt_GuestContact.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Guest_Number")
        Txt_Destination.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Destination")
        Txt_Vehicle.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Vehicle")
        Txt_DriverName.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Driver_Name")
        Txt_DriverContact.Text = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Driver_Number")

        ' The Stay_From and Stay_Upto columns feed the transport and pickup date pickers.
        Dt_TransportDateTime.Value = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Stay_From")
        Dt_PickupDateTime.Value = ds_trans_detail.Tables(0).DefaultView.Item(0).Item("Stay_Upto")
        ' The stored rate is shown without its sign, formatted to 2 decimals, so a stored -1500
        ' displays the same as 1500.
        Txt_TransportRate.Text = MyConvertToCurrency_X(Math.Abs(ds_trans_detail.Tables(0).DefaultView.Item(0).Item("RoomRate")), 2)
        ShowComboText(Cmb_Currency, ds_trans_detail.Tables(0).DefaultView.Item(0).Item("currency_id"))
        Tb_Navigation.Visible = Not Tb_Navigation.Visible : Tb_Main.Visible = Not Tb_Main.Visible
        ' Locking happens only when a record was actually loaded. Every early exit above skips it.
        SetRecordStatus("lock")
    End Sub
    ''' <summary>
    ''' "lock" makes the record read-only and shows Add, Edit, Delete, Find, Print and navigation.
    ''' "unlock" makes the fields editable and shows only Save and Revert. Any other string changes
    ''' nothing. Txt_Id and Txt_DisplayId stay locked in both states because their values are
    ''' generated.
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
                LockTextbox(Txt_GuestName)
                LockTextbox(Txt_GuestContact)
                LockTextbox(Txt_Destination)
                LockTextbox(Txt_Vehicle)
                LockTextbox(Txt_DriverName)
                LockTextbox(Txt_DriverContact)


                LockTextbox(Txt_TransportRate)
                Cmb_Currency.Enabled = False
                Dt_TransportDateTime.Enabled = False
                Dt_PickupDateTime.Enabled = False

                Tb_Add.Visible = True : Tb_Delete.Visible = True : Tb_Edit.Visible = True : Tb_find.Visible = True : Tb_Revert.Visible = False : Tb_Save.Visible = False : Tb_Print.Visible = True
                Tb_Navigation.Visible = True

            Case "unlock"
                ' Any ROPanel controls are removed before fields become editable.
                dispose_ROPanel()
                LockTextbox(Txt_Id)
                Dt_TransDate.Enabled = True

                LockTextbox(Txt_DisplayId)
                UnLockTextbox(Txt_Remarks)
                SlcMultiCombo_Party.Enabled = True
                SlcMultiCombo_TravelAgent.Enabled = True
                UnLockTextbox(Txt_GuestName)
                UnLockTextbox(Txt_GuestContact)
                UnLockTextbox(Txt_Destination)
                UnLockTextbox(Txt_Vehicle)
                UnLockTextbox(Txt_DriverName)
                UnLockTextbox(Txt_DriverContact)

                UnLockTextbox(Txt_TransportRate)
                Cmb_Currency.Enabled = True
                Dt_TransportDateTime.Enabled = True
                Dt_PickupDateTime.Enabled = True

                Tb_Add.Visible = False : Tb_Delete.Visible = False : Tb_Edit.Visible = False : Tb_find.Visible = False : Tb_Revert.Visible = True : Tb_Save.Visible = True : Tb_Print.Visible = False
                Tb_Navigation.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Disposing a control removes it from FlowLayoutPanel1.Controls, which changes the collection
    ''' being looped over. So after each disposal the method exits the loop and recurses with a
    ''' fresh scan. It ends when no control name contains "ROPanel".
    ''' </summary>
    Private Sub dispose_ROPanel()
        Dim C As Control
        For Each C In FlowLayoutPanel1.Controls
            If InStr(C.Name, "ROPanel") > 0 Then
                C.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The list is limited to this form's voucher type, fiscal year and company, and ordered by
    ''' display_id so that row positions follow display order.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        ' This toggle and the one at the end hide the navigation toolbar during the load and
        ' restore it afterwards.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible

        sqlCmd_trans = New MySqlCommand("SELECT hotelroom_trans.*  FROM hotelroom_trans " & _
                                       "WHERE hotelroom_trans.vouchertype_id = @vouchertype_id" & _
                                       " and hotelroom_trans.fiscalyear_id=@fiscalyear_id" & _
                                       " and hotelroom_trans.company_id=@company_id" & _
                                       " order by hotelroom_trans.display_id ASC", conn)
        sqlCmd_trans.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_trans.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_trans.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)

        da_trans.SelectCommand = sqlCmd_trans
        ' Reset drops the previous table and schema before Fill, so the list holds only this
        ' query's rows.
        ds_trans.Reset() : da_trans.Fill(ds_trans, "hotelroom_trans")

        Tb_Navigation.Visible = Not Tb_Navigation.Visible
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_trans()
    End Sub
    ''' <summary>
    ''' Needs the Add right and a chosen fiscal year and company. It then switches to the entry tab,
    ''' clears and unlocks the fields, and proposes new ids.
    ''' </summary>
    Private Sub Add_trans()

        Dim sqlCmd_access As MySqlCommand
        sqlCmd_access = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='" & ("Add") & "'))", conn)
        sqlCmd_access.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_access.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = sqlCmd_access.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub

        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

        Blank_All()
        dispose_ROPanel()

        SetRecordStatus("unlock")
        ' The internal id is the next free value across the whole table. The display id is counted
        ' separately within the current fiscal year, company and voucher type.
        Txt_Id.Text = NextAvailableID("hotelroom_trans", "hotelRoomTrans_id", "")
        Txt_DisplayId.Text = NextAvailableID("hotelroom_trans", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)

        ' Marks the pending save as a new record.
        AddorEdit = "Add"
        Dt_TransDate.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_trans()
    End Sub
    ''' <summary>
    ''' Unlike Add, this keeps the loaded values so the user edits them in place. It needs the Edit
    ''' right and a loaded record, which means a non-empty Txt_Id.
    ''' </summary>
    Private Sub Edit_trans()

        Dim sqlCmd_access As MySqlCommand
        sqlCmd_access = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='" & ("Edit") & "'))", conn)
        sqlCmd_access.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_access.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = sqlCmd_access.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Txt_Id.Text = "" Then Exit Sub

        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

        dispose_ROPanel()
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Dt_TransDate.Focus()
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_trans()
    End Sub
    ''' <summary>
    ''' Needs the Delete right, a loaded record and a chosen fiscal year and company, and it also
    ''' asks the user to confirm.
    ''' </summary>
    Private Sub Delete_trans()
        Dim sqlCmd_access As MySqlCommand
        sqlCmd_access = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='" & ("Delete") & "'))", conn)
        sqlCmd_access.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_access.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = sqlCmd_access.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Txt_Id.Text = "" Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub

        Dim discard As Integer
        discard = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' 6 is DialogResult.Yes, so choosing No deletes nothing.
        If discard = 6 Then
            ' The row is deleted by its internal id, not by its display id.
            ExecuteQuery("delete from hotelroom_trans where hotelRoomTrans_id=" & MyConvertToDecimal(Txt_Id.Text))
            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The list is reloaded first so that Fill_All sees the row is gone. RowPosition is
            ' form-level state. If the deleted record was the last one, the old position now lies
            ' past the end, and Fill_All blanks the form.
            Dim e As New System.EventArgs : Tb_Refresh_Click(Me, e) : Fill_All(0, RowPosition, 0)
        End If
    End Sub

    ''' <summary>
    ''' The list is reloaded and the record is shown again by the id in Txt_Id, which discards
    ''' unsaved edits.
    ''' </summary>
    Private Sub revert_trans()
        Dim e As New System.EventArgs : Tb_Refresh_Click(Me, e)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        ' Locking is repeated here because Fill_All returns without locking when no row matches,
        ' for example when Txt_Id holds an id proposed by Add that was never saved.
        SetRecordStatus("lock")
    End Sub

End Class
