' Books courier shipments with a courier booking service and runs the bulk commands on the results
' grid. tb_Upload_Click books the record on screen, and Tb_SelectedUpload_Click books each checked
' grid row; both go through Upload_Leopard. Upload_Leopard reads the courier's API credentials
' from customers, maps city names to courier city ids, calls Book_Packet and writes the returned
' tracking number and slip link back to couriershipments. Both buttons book a shipment only while
' its tracking id is "0" or "-". The grid's Selected column also drives bulk delete and slip
' printing, and the delivery status pickers list customer_type rows of the
' DeliveryStatus_VoucherTypeId voucher types.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Books the shipment shown on screen. Weight is sent in thousandths of the entered unit, so
    ''' 1.25 becomes 1250. The volumetric sizes, third phone, custom data, return address, return
    ''' city and is_vpc are sent empty or 0. Cities go by their display text, not their ids, because
    ''' Upload_Leopard resolves names against the courier's own city list.
    ''' </summary>
    Private Sub tb_Upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Upload.Click
        Dim b As Boolean
        ' Only a record whose tracking id is still "0" (the value Blank_All sets) or "-" may be
        ' booked, so a shipment that already holds a tracking number is not sent twice from here.
        If Not (Txt_CourierTrackingId.Text = "0" Or Txt_CourierTrackingId.Text = "-") Then
            MsgBox("Tracking-number already present")
            Exit Sub
        End If
        ' CInt(Txt_Pieces.Text) throws on empty or non-numeric text, while the other numbers pass
        ' through MyConvertToDecimal first.
        b = Upload_Leopard(CLng(MyConvertToDecimal(Txt_Id.Text)), SlcMultiCombo_ShipperCity.MyText, SlcMultiCombo_ConsigneeCity.MyText, _
                            SlcMultiCombo_Shipper.MyId, CInt(MyConvertToDecimal(Txt_BookedPacketWeight.Text) * 1000), 0, 0, 0, _
                            CInt(Txt_Pieces.Text), MyConvertToDecimal(Txt_BookedPacketCollectAmount.Text), Txt_PacketId.Text, _
                           Txt_ShipperName.Text, Txt_ShipperEmail.Text, Txt_ShipperPhone.Text, Txt_ShipperAddress.Text, _
                           Txt_ConsigneeName.Text, Txt_ConsigneeEmail.Text, Txt_ConsigneePhone.Text, Txt_ConsigneePhone2.Text, "", _
                           Txt_ConsigneeAddress.Text, Txt_Remarks.Text, Cmb_ShipmentType.Text, "", "", 0, 0)
        ' Reloads by id whether or not the booking worked, so after a success the screen shows the
        ' tracking id that Upload_Leopard wrote to the table.
        Fill_All(CInt(MyConvertToDecimal(Txt_Id.Text)), 0, 0)

        ' When the service refuses a booking, Upload_Leopard has already shown its error text.
        ' This message adds the packet, consignee and amount so the user can tell which shipment
        ' failed.
        If Not b Then
            MsgBox("Error at Packet Id: " & Txt_PacketId.Text & vbNewLine & _
                   "Consignee Name: " & Txt_ConsigneeName.Text & vbNewLine & SlcMultiCombo_ConsigneeCity.MyText & vbNewLine & _
                   "Amount: " & Txt_BookedPacketCollectAmount.Text, MsgBoxStyle.Critical)
            Exit Sub
        End If
        MessageBox.Show("Uploaded successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Books every checked grid row after one confirmation. The first loop only builds the
    ''' confirmation text, and empty text means nothing is checked, so nothing happens.
    ''' </summary>
    Private Sub Tb_SelectedUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SelectedUpload.Click
        Dim msg As String = ""
        Dim Selected As Boolean
        For i As Integer = 0 To Grd_Results.RowCount - 1 Step 1
            Selected = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
            If Selected Then
                msg &= vbCrLf & "Packet Id: " & Grd_Results.Rows(i).Cells("Packet Id").Value _
                        & vbTab & "Consignee Name: " & Grd_Results.Rows(i).Cells("Consignee Name").Value _
                        & "-" & Grd_Results.Rows(i).Cells("Consignee City").Value & vbTab & "Amount: " _
                        & Grd_Results.Rows(i).Cells("Booked Amount").Value
            End If
        Next
        If Len(msg) = 0 Then Exit Sub
        Dim MsgBox_Res As Integer
        MsgBox_Res = MsgBox("Do you want to upload following ?" & vbCrLf & msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If MsgBox_Res = MsgBoxResult.Yes Then
            Dim Failed As Boolean, uploaded As Boolean
            ' Checked rows whose tracking id is neither "0" nor "-" appear in the confirmation but
            ' are skipped here without a message.
            For i As Integer = 0 To Grd_Results.RowCount - 1 Step 1
                Failed = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
                If Failed And (Grd_Results.Rows(i).Cells("Courier Tracking Id").Value = "0" Or Grd_Results.Rows(i).Cells("Courier Tracking Id").Value = "-") Then
                    ' Grid cell values are passed straight through, so the shipment id, city names
                    ' and shipper id come from grid columns and are converted to the parameter
                    ' types on the call.
                    uploaded = Upload_Leopard(Grd_Results.Rows(i).Cells("courierShipment_id").Value, Grd_Results.Rows(i).Cells("Shipper City").Value, Grd_Results.Rows(i).Cells("Consignee City").Value, _
                                              Grd_Results.Rows(i).Cells("shipper_id").Value, CInt(MyConvertToDecimal(Grd_Results.Rows(i).Cells("Booked Wt.").Value) * 1000), 0, 0, 0, _
                                              CInt(Grd_Results.Rows(i).Cells("Pieces").Value), MyConvertToDecimal(Grd_Results.Rows(i).Cells("Booked Amount").Value), Grd_Results.Rows(i).Cells("Packet Id").Value, _
                                              Grd_Results.Rows(i).Cells("Shipper Name").Value, Grd_Results.Rows(i).Cells("Shipper Email").Value, Grd_Results.Rows(i).Cells("Shipper Phone").Value, Grd_Results.Rows(i).Cells("Shipper Address").Value, _
                                              Grd_Results.Rows(i).Cells("Consignee Name").Value, Grd_Results.Rows(i).Cells("Consignee Email").Value, Grd_Results.Rows(i).Cells("Consignee Phone").Value, Grd_Results.Rows(i).Cells("Consignee Phone2").Value, "", Grd_Results.Rows(i).Cells("Consignee Address").Value, Grd_Results.Rows(i).Cells("Remarks").Value, _
                                              Grd_Results.Rows(i).Cells("Shipment Type").Value, "", "", 0, 0)
                    ' The first failure stops the batch. Earlier rows stay booked with their
                    ' checkbox cleared, later rows are not tried, and "Job finished" is not shown.
                    If Not uploaded Then
                        MsgBox("Error at Packet Id: " & Grd_Results.Rows(i).Cells("Packet Id").Value & vbNewLine & _
                               "Consignee Name: " & Grd_Results.Rows(i).Cells("Consignee Name").Value & vbNewLine & _
                               Grd_Results.Rows(i).Cells("Consignee City").Value & vbNewLine & "Amount: " _
                               & Grd_Results.Rows(i).Cells("Booked Amount").Value, MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    ' The grid is not reloaded, so this row's tracking id cell still reads "0" or
                    ' "-". Unchecking the row is what keeps a second run from booking it again.
                    Grd_Results.Rows(i).Cells("Selected").Value = Not Grd_Results.Rows(i).Cells("Selected").Value
                    ' Passes the row's tracking id cell, which still holds its value from before
                    ' the booking, together with that cell's column index.
                    FindInGrid(Grd_Results, Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, False, Grd_Results.Rows(i).Cells("Courier Tracking Id").ColumnIndex)
                    ' Lets the form repaint and handle input between bookings, since each one
                    ' waits for the booking call to return.
                    Application.DoEvents()
                End If
            Next


            MessageBox.Show("Job finished", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after the service accepts the booking and the tracking number and slip
    ''' link are stored. The steps run in order: credentials, city id lookups, shipper reference,
    ''' Book_Packet, then parsing the JSON reply. booked_packet_collect_amount is an Integer, so a
    ''' decimal amount is turned into a whole number on the way in.
    ''' </summary>
    Private Function Upload_Leopard(ByVal courierShipment_id As Long, ByVal ShipperCity As String, ByVal ConsigneeCity As String, ByVal Shipper As String, ByVal booked_packet_weight As Integer, ByVal booked_packet_vol_weight_w As Integer, _
                           ByVal booked_packet_vol_weight_h As Integer, ByVal booked_packet_vol_weight_l As Integer, ByVal booked_packet_no_piece As Integer, _
                           ByVal booked_packet_collect_amount As Integer, ByVal booked_packet_order_id As String, ByVal shipment_name_eng As String, _
                           ByVal shipment_email As String, ByVal shipment_phone As String, ByVal shipment_address As String, _
                           ByVal consignment_name_eng As String, ByVal consignment_email As String, ByVal consignment_phone As String, _
                           ByVal consignment_phone_two As String, ByVal consignment_phone_three As String, ByVal consignment_address As String, _
                           ByVal special_instructions As String, ByVal shipment_type As String, ByVal custom_data As String, ByVal return_address As String, ByVal return_city As Integer, ByVal is_vpc As Integer) As Boolean
        Dim API_Key As String = Nothing
        Dim API_Password As String = Nothing
        Dim shipper_city As Integer
        Dim consignee_city As Integer
        ' Credentials come from the customers row of the courier company set on this shipment.
        ' That row must have API_ManualConnected=1 and belong to the selected fiscal year, the
        ' selected company and the CourierCompany_VoucherTypeId voucher type.
        Dim ds As DataSet = MyDataSet("select * from customers where customer_id=" & _
                                        "(select CourierCompany_Id from couriershipments where courierShipment_id=" & courierShipment_id & ")" & _
                                        " and API_ManualConnected=1" & _
                                        " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                        " and companies_id=" & Cmb_Company.SelectedValue & _
                                        " and vouchertype_id=" & CourierCompany_VoucherTypeId, "customers")
        ' With no such account the method returns False without any message of its own, and the
        ' caller then shows its error.
        If ds.Tables(0).Rows.Count > 0 Then
            API_Key = ds.Tables(0).Rows(0).Item("API_Key")
            API_Password = ds.Tables(0).Rows(0).Item("API_Password")
        Else
            Return False
        End If
        ' Both city names are resolved through the courier, consignee first, and the shipment type
        ' is passed with each lookup.
        consignee_city = Get_CityID_Leopard(API_Key, API_Password, ConsigneeCity, shipment_type)
        shipper_city = Get_CityID_Leopard(API_Key, API_Password, ShipperCity, shipment_type)
        Dim shipper_Ref As Integer = 0
        ' shipper_Ref stays 0 when the shipper id matches no customer, including when the id is
        ' empty.
        Dim ds_customer As DataSet = MyDataSet("select ref from customers where customer_id='" & MySqlHelper.EscapeString(Shipper & "") & "'", "customers")
        If ds_customer.Tables(0).Rows.Count > 0 Then shipper_Ref = ds_customer.Tables(0).Rows(0).Item(0)
        Dim res As String = Book_Packet(API_Key, API_Password, booked_packet_weight, booked_packet_vol_weight_w, booked_packet_vol_weight_h, _
                                         booked_packet_vol_weight_l, booked_packet_no_piece, booked_packet_collect_amount, _
                                         booked_packet_order_id, shipper_city, consignee_city, shipper_Ref, shipment_name_eng, shipment_email, _
                                         shipment_phone, shipment_address, consignment_name_eng, consignment_email, consignment_phone, _
                                         consignment_phone_two, consignment_phone_three, consignment_address, special_instructions, _
                                         shipment_type, custom_data, return_address, return_city, is_vpc)
        ' Book_Packet returns JSON text. Deserializing it to Object gives a dictionary keyed by
        ' the JSON field names, which the lines below read by name.
        Dim Data = New System.Web.Script.Serialization.JavaScriptSerializer().Deserialize(Of Object)(res)
        Dim status As Integer = Data("status")
        Dim errors As String = Data("error")
        Dim tracking_id As String = ""
        Dim slip_link As String = ""
        ' Success needs both status 1 and an error value of "0". Status 1 with any other error
        ' text counts as a failure and shows that text.
        If status = 1 And errors = "0" Then
            tracking_id = Data("track_number")
            slip_link = Data("slip_link")
            ' Only the tracking id and slip link are written. The slip link is what
            ' tb_actionPrintSelected_Click later opens.
            ExecuteQuery("update couriershipments set CourierTracking_Id='" & MySqlHelper.EscapeString(tracking_id & "") & "',slip_link='" & MySqlHelper.EscapeString(slip_link & "") & "' where courierShipment_id=" & courierShipment_id)
            Return True
        Else
            MsgBox(errors, MsgBoxStyle.Critical)
            Return False
        End If
    End Function


    ''' <summary>
    ''' Deletes all checked rows in one statement. The user's Delete right for this voucher type
    ''' (Me.Tag) is checked first, then the user confirms.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click

        Dim MsgBox_Delete_Res As Integer
        ' A row comes back only if the user named in Connect_to_Application.Txt_Id has a rights
        ' entry of access type Delete for this voucher type.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs" & _
                                      " FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                                      " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
                                      "(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = " & _
                                      "(select accesstype_id from access_types where accesstype_name='Delete'))", _
                                      "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim strId As String = ""
        Dim Selected As Boolean
        For i As Integer = 0 To Grd_Results.RowCount - 1 Step 1
            Selected = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
            If Selected Then
                strId &= vbCrLf & "Packet Id: " & Grd_Results.Rows(i).Cells("Packet Id").Value _
                        & vbTab & "Consignee Name: " & Grd_Results.Rows(i).Cells("Consignee Name").Value _
                        & "-" & Grd_Results.Rows(i).Cells("Consignee City").Value & vbTab & "Amount: " _
                        & Grd_Results.Rows(i).Cells("Booked Amount").Value
            End If
        Next
        If Len(strId) = 0 Then Exit Sub
        MsgBox_Delete_Res = MsgBox("Do you want to delete following ?" & vbCrLf & strId, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        ' Cleared so it can collect the ids now that the summary text has been shown.
        strId = ""
        If MsgBox_Delete_Res = MsgBoxResult.Yes Then
            Dim Selected_Boolean As Boolean
            For i As Integer = 0 To Grd_Results.RowCount - 1 Step 1
                Selected_Boolean = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
                If Selected_Boolean Then
                    ' Builds a comma list such as 12,15,20 for the IN clause. The first id gets no
                    ' leading comma.
                    strId = IIf(strId = "", Grd_Results.Rows(i).Cells("courierShipment_id").Value, strId & "," & Grd_Results.Rows(i).Cells("courierShipment_id").Value)
                End If
            Next

            If strId.Length > 0 Then
                ' The grid is not reloaded here, so deleted rows stay visible until the grid is
                ' refreshed.
                ExecuteQuery("delete from couriershipments where courierShipment_id in (" & strId & ")")
                Log(Me.Tag, "DELETE SELECTED", Txt_DisplayId.Text)
                MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the stored slip link of each checked row after confirmation. This summary lists the Id
    ''' column, where the other bulk commands list the Packet Id.
    ''' </summary>
    Private Sub tb_actionPrintSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_actionPrintSelected.Click
        Dim msg As String = ""
        Dim Selected As Boolean
        For i As Integer = 0 To Grd_Results.RowCount - 1 Step 1
            Selected = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
            If Selected Then
                msg &= vbCrLf & "Id: " & Grd_Results.Rows(i).Cells("Id").Value _
                        & vbTab & "Consignee Name: " & Grd_Results.Rows(i).Cells("Consignee Name").Value _
                        & "-" & Grd_Results.Rows(i).Cells("Consignee City").Value & vbTab & "Amount: " _
                        & Grd_Results.Rows(i).Cells("Booked Amount").Value
            End If
        Next
        If Len(msg) = 0 Then Exit Sub
        Dim MsgBox_Print_Res As Integer
        MsgBox_Print_Res = MsgBox("Do you want to print following ?" & vbCrLf & msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        Dim id As String = ""
        If MsgBox_Print_Res = MsgBoxResult.Yes Then
            Dim Selected_Boolean As Boolean
            For i As Integer = 0 To Grd_Results.RowCount - 1 Step 1
                Selected_Boolean = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
                If Selected_Boolean Then
                    id = IIf(id = "", Grd_Results.Rows(i).Cells("courierShipment_id").Value, id & "," & Grd_Results.Rows(i).Cells("courierShipment_id").Value)
                End If
            Next

            If id.Length > 0 Then
                Dim dss As DataSet
                ' Rows come back in the database's order, which need not match the grid, and each
                ' shipment found yields one link.
                dss = MyDataSet("select slip_link from couriershipments where courierShipment_id in (" & id & ")", "couriershipments")
                Dim row As DataRow
                For m As Integer = 0 To dss.Tables(0).Rows.Count - 1 Step 1
                    row = dss.Tables(0).Rows(m)
                    ' Process.Start hands each link to the shell, so a web address opens in the
                    ' default browser. Empty links are skipped.
                    If row("slip_link") <> "" Then Process.Start(row("slip_link"))
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Switches to the searchable list panel and fills it at once with the current filter text,
    ''' because TextChanged would otherwise not run until the user types.
    ''' </summary>
    Private Sub Pic_DelStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_DelStatus.Click
        Tlp_DelStatus_n.Visible = True
        Tlp_DelStatus.Visible = False
        Txt_DelStatus_n_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Returns to the compact picker. The list keeps its contents.
    ''' </summary>
    Private Sub Pic_DelStatus_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_DelStatus_n.Click
        Tlp_DelStatus.Visible = True
        Tlp_DelStatus_n.Visible = False
    End Sub

    ''' <summary>
    ''' Lists the postable delivery status types of the selected company and fiscal year whose name
    ''' contains the typed text, and empty text matches all of them. Single quotes are removed
    ''' before escaping.
    ''' </summary>
    Private Sub Txt_DelStatus_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_DelStatus_n.TextChanged
        FillListBox(Lst_DelStatus_n, "customer_type", "customer_type.customertype_id", _
            "customer_type.customertype_name", _
            " WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
            " and vouchertype_id in (" & DeliveryStatus_VoucherTypeId & ") and customertype_name like '%" & MySqlHelper.EscapeString(Replace(Txt_DelStatus_n.Text, "'", "")) & "%' order by customertype_name", "")
    End Sub
    ''' <summary>
    ''' Handles SlcMultiCombo_DelStatus.Dropdown with the same filter as the list box, but passes
    ''' the search text as a parameter. The result is bound with Id as the displayed member and with
    ''' both Id and Name as columns.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemType_Dropdown() Handles SlcMultiCombo_DelStatus.Dropdown
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
            " and vouchertype_id In (" & DeliveryStatus_VoucherTypeId & ") and customertype_name like @customertype_name", conn)
        ' The % signs are part of the parameter value, so LIKE matches the text anywhere in the
        ' name.
        cmd.Parameters.AddWithValue("@customertype_name", "%" & Replace(SlcMultiCombo_DelStatus.MyText, "'", "") & "%")
        Dim dtPass As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dtPass)
        SlcMultiCombo_DelStatus.Table = dtPass
        SlcMultiCombo_DelStatus.DisplayMember = "id"
        SlcMultiCombo_DelStatus.ColumnsToDisplay = New String(1) {"Id", "Name"}
    End Sub
End Class
