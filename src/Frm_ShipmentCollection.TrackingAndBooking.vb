' Syncs courier delivery status and tracking history into couriershipments, and wraps the
' courier's booking and city-list web calls. Both click handlers check the user's Edit right, pick
' the courier's customers row flagged API_ManualConnected=1 for the chosen fiscal year and
' company, and pass its API_Key and API_Password to Request_Leopard_Status. That function posts
' the tracking number, maps the returned status name onto a customer_type row, and stores the
' status id and weight. It then calls Request_Leopard_TrackingDetail, which posts again and stores
' the tracking lines. Book_Packet and Get_CityID_Leopard stand apart from this path and neither
' reads nor writes the database.
Imports System.Web.Script.Serialization
Imports System.Net
Imports System.IO
Imports Newtonsoft.Json.Linq
Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    Private Sub Tb_SelectedAutoUpdateDeliveryStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_SelectedAutoUpdateDeliveryStatus.Click


        ' Finds a rights row giving the current login Edit access to the module whose
        ' vouchertype_id is the form's Tag. Backslashes and single quotes in the login name are
        ' doubled so the name stays inside its quoted literal.
        Dim dsrights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
        & " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
        & " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') )" _
        & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        ' No row means no Edit right, so the batch is refused before any confirmation or web call.
        If dsrights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim res As Integer = MsgBox("Do you want to Sync Delivery Status ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        Dim msg As String = ""
        ' 6 is the Yes result of MsgBox; any other answer skips the loop and the closing message.
        If res = 6 Then
            Dim wasselected As Boolean
            Dim boutedmanually As Boolean
            ' Every grid row is visited, but a row is sent to the courier only if its Selected box
            ' is ticked and its tracking id is not empty, "0" or "-".
            For i = 0 To Grd_Results.RowCount - 1
                wasselected = Grd_Results.Rows(i).Cells("Selected").Value
                boutedmanually = False
                If wasselected And Grd_Results.Rows(i).Cells("Courier Tracking Id").Value <> "" And Grd_Results.Rows(i).Cells("Courier Tracking Id").Value <> "0" And Grd_Results.Rows(i).Cells("Courier Tracking Id").Value <> "-" Then
' Retry in the error dialog jumps back here, so the same row i re-reads its stored detail and
' repeats the web request.
RetryShipment:
                    Dim dsshipments As DataSet = MyDataSet("select TrackingDetail from couriershipments where courierShipment_id=" & Grd_Results.Rows(i).Cells("courierShipment_id").Value, "couriershipments")
                    ' TrackingDetail lines end with a status (see Request_Leopard_TrackingDetail),
                    ' so these tests look at the last stored line. Shipments already Delivered or
                    ' Return To Sender are treated as final and skipped without a request. Rows(0)
                    ' is read, so the shipment row must exist.
                    If dsshipments.Tables(0).Rows(0).Item(0).ToString.EndsWith("Delivered") = False And dsshipments.Tables(0).Rows(0).Item(0).ToString.EndsWith("Return To Sender") = False Then

                        ' The row's CourierCompany_Id is looked up as a courier customers row; if
                        ' it is not marked API_ManualConnected for the selected fiscal year and
                        ' company, the row is skipped without a message.
                        Dim dsCustomer As DataSet = MyDataSet("select * from customers where customer_id=" & Grd_Results.Rows(i).Cells("CourierCompany_Id").Value & " and API_ManualConnected=1 " _
                                                              & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & CourierCompany_VoucherTypeId, "customers")
                        If dsCustomer.Tables(0).Rows.Count > 0 Then
                            ' True only when the returned status name was matched and saved.
                            boutedmanually = Request_Leopard_Status(dsCustomer.Tables(0).Rows(0).Item("API_Key"), dsCustomer.Tables(0).Rows(0).Item("API_Password"), Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, Grd_Results.Rows(i).Cells("courierShipment_id").Value)

                            ' On failure the user chooses Abort, Retry or Ignore. On success the
                            ' row's Selected box is toggled; only ticked rows reach here, so that
                            ' unticks it, and rows still ticked after the run are the ones skipped
                            ' or failed.
                            If boutedmanually = False Then
                                ' res now holds the dialog button. Abort ends the handler without
                                ' the closing message, Retry repeats this shipment, and Ignore
                                ' continues with the next row.
                                res = MessageBox.Show("Error at shipment " & Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, "Belralix DorneMex.Net", MessageBoxButtons.AbortRetryIgnore)
                                Select Case res
                                    Case vbAbort
                                        Exit Sub
                                    Case vbRetry
                                        GoTo RetryShipment
                                    Case vbIgnore
                                        ' The label sits just before Next, so the loop resumes
                                        ' with i + 1.
                                        GoTo txt_SelectedAutoUpdateWt_Click
                                End Select
                            Else
                                '----------update Grid----------------
                                Grd_Results.Rows(i).Cells("Selected").Value = Not Grd_Results.Rows(i).Cells("Selected").Value
                                FindInGrid(Grd_Results, Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, False, Grd_Results.Rows(i).Cells("Courier Tracking Id").ColumnIndex)
                                ' The loop runs on the UI thread, so DoEvents lets the grid
                                ' repaint between web requests.
                                Application.DoEvents()
                            End If
                        End If
                    End If
                End If
txt_SelectedAutoUpdateWt_Click:
            Next
            ' Shown after the last row, whether rows succeeded, were ignored or were skipped.
            MessageBox.Show("Job finished", "Belralix DorneMex.Net", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Single-record variant for the shipment open on the entry tab, with the same Edit-right check
    ''' and final-status rule as the batch handler.
    ''' </summary>
    Private Sub Tb_UpdateDeliveryStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_UpdateDeliveryStatus.Click
        Dim dsrights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
      & " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
      & " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') )" _
      & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If dsrights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' An empty Txt_Id means no shipment is loaded.
        If Txt_Id.Text = "" Then Exit Sub
        ' Credentials come from the courier chosen in Cmb_CourierCompanySentVia. When that courier
        ' is not API-connected for this fiscal year and company, the handler ends with no message.
        Dim ds_customer As DataSet = MyDataSet("select * from customers where customer_id=" & Cmb_CourierCompanySentVia.SelectedValue & " and API_ManualConnected=1 " _
                                               & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & CourierCompany_VoucherTypeId, "customers")
        If ds_customer.Tables(0).Rows.Count > 0 Then
            ' Checks the on-screen detail, not the database, so it reflects the record as last
            ' loaded.
            If Txt_TrackingDetail.Text.EndsWith("Delivered") = True Or Txt_TrackingDetail.Text.EndsWith("Return To Sender") = True Then
                MessageBox.Show("Status already updated", "Belralix DorneMex.Net", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim res As Integer = MsgBox("Do you want to Sync Delivery Status ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If res = 6 Then
                Dim Status As Boolean
                ' Txt_Id.Text is converted implicitly to the Long courierShipment_id.
                Status = Request_Leopard_Status(ds_customer.Tables(0).Rows(0).Item("API_Key"), ds_customer.Tables(0).Rows(0).Item("API_Password"), Txt_CourierTrackingId.Text, Txt_Id.Text)
                If Status = False Then
                    MsgBox("Wt/Status Sync Error", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' Re-reads the shipment so the boxes show the tracking id, weight and detail
                ' written by the two request functions.
                Dim ds As DataSet = MyDataSet("select * from couriershipments where courierShipment_id=" & Txt_Id.Text, "couriershipments")
                If ds.Tables(0).Rows.Count > 0 Then
                    Txt_CourierTrackingId.Text = ds.Tables(0).Rows(0).Item("CourierTracking_Id")
                    Txt_CourierWeight.Text = ds.Tables(0).Rows(0).Item("CourierCompany_Wt")
                    Txt_TrackingDetail.Text = ds.Tables(0).Rows(0).Item("TrackingDetail")
                    ' DeliveryStatus_Id is turned back into its customer_type name; an id with no
                    ' match leaves the status box empty.
                    Dim dsDeliveryStatus As DataSet = MyDataSet("select customertype_name from customer_type where customertype_id=" & ds.Tables(0).Rows(0).Item("DeliveryStatus_Id"), "customer_type")
                    If dsDeliveryStatus.Tables(0).Rows.Count > 0 Then
                        Txt_DeliveryStatus.Text = dsDeliveryStatus.Tables(0).Rows(0).Item("customertype_name")
                    Else
                        Txt_DeliveryStatus.Text = ""
                    End If
                    MessageBox.Show("Status sync successfully ", "Belralix DorneMex.Net", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' On Error sends any failure here to err, which returns False. That includes a network error,
    ''' an unexpected JSON shape or a database error.
    ''' </summary>
    Private Function Request_Leopard_Status(ByVal api_key As String, ByVal api_pwd As String, ByVal cn As String, ByVal courierShipment_id As Long) As Boolean
        On Error GoTo err

        Dim req As WebRequest = WebRequest.Create(My.Settings.CourierService_Url & "trackBookedPacket")
        req.Method = "POST"
        ' Form-urlencoded body; each value is URL-encoded so characters such as & or = in the key,
        ' password or tracking number cannot split fields.
        Dim reqstring As String = "api_key=" & WebUtility.UrlEncode(api_key) & "&api_password=" & WebUtility.UrlEncode(api_pwd) & "&track_numbers=" & WebUtility.UrlEncode(cn)
        Dim reqarray1() As Byte
        reqarray1 = System.Text.Encoding.UTF8.GetBytes(reqstring)
        req.ContentType = "application/x-www-form-urlencoded"
        ' ContentLength is the UTF-8 byte count, not the character count, and is set before the
        ' request stream is opened.
        req.ContentLength = reqarray1.Length
        Dim dataStream As Stream = req.GetRequestStream()
        dataStream.Write(reqarray1, 0, reqarray1.Length)
        dataStream.Close()

        Dim res As WebResponse = req.GetResponse()
        dataStream = res.GetResponseStream()
        ' Open the stream using a StreamReader for easy access.
        Dim reader As New StreamReader(dataStream)
        ' Read the content.
        Dim responseFromServer As String = reader.ReadToEnd()
        Dim Jser As New JavaScriptSerializer
        ' Deserialize(Of Object) returns nested dictionaries and arrays that are indexed
        ' late-bound below. Only packet_list(0) is read, since one tracking number is sent.
        Dim mydata As Object = Jser.Deserialize(Of Object)(responseFromServer)
        '----Get Delivery Status Id--------- 
        Dim ds As DataSet = MyDataSet("select * from customer_type where vouchertype_id=" & DeliveryStatus_VoucherTypeId _
                                                    & " and company_id=" & Cmb_Company.SelectedValue _
                                                    & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue _
                                                    & " and customertype_name='" & Replace(Replace(CStr(mydata("packet_list")(0)("booked_packet_status")), "\", "\\"), "'", "''") & "'", "customer_type")
        ' A match needs the service's booked_packet_status text to equal a delivery-status name
        ' stored in customer_type under DeliveryStatus_VoucherTypeId for this company and fiscal
        ' year.
        If ds.Tables(0).Rows.Count > 0 Then
            ' The weight is divided by 1000 before storing, so an arival_dispatch_weight of 2500
            ' is saved as 2.5.
            ExecuteQuery("update couriershipments set  DeliveryStatus_Id=" & ds.Tables(0).Rows(0).Item("customertype_id") & ",CourierCompany_Wt=" _
            & mydata("packet_list")(0)("arival_dispatch_weight") / 1000 & " where courierShipment_id = (" & courierShipment_id & ")")

        Else
            ' An unmatched status name saves nothing and returns False, which the batch handler
            ' reports as an error for that shipment.
            Request_Leopard_Status = False
            reader.Close()
            res.Close()
            Exit Function
        End If

        reader.Close()
        dataStream.Close()
        res.Close()

        ' The detail request's return value is ignored, so a failure there still leaves this
        ' function returning True.
        Request_Leopard_TrackingDetail(api_key, api_pwd, cn, courierShipment_id)
        Request_Leopard_Status = True
        Exit Function
err:
        ' res is Nothing when the failure came before a response was received.
        If res IsNot Nothing Then res.Close()
        Request_Leopard_Status = False
        Exit Function
    End Function
    ''' <summary>
    ''' Fetches the same trackBookedPacket reply again and stores its tracking history as text in
    ''' couriershipments.TrackingDetail. Returns that text, or "Err" on any error.
    ''' </summary>
    Private Function Request_Leopard_TrackingDetail(ByVal api_key As String, ByVal api_pwd As String, ByVal cn As String, ByVal courierShipment_id As Long) As String
        On Error GoTo err
        Dim req As WebRequest = WebRequest.Create(My.Settings.CourierService_Url & "trackBookedPacket")
        req.Method = "POST"
        Dim reqstring As String = "api_key=" & WebUtility.UrlEncode(api_key) & "&api_password=" & WebUtility.UrlEncode(api_pwd) & "&track_numbers=" & WebUtility.UrlEncode(cn)
        Dim reqarray1() As Byte
        reqarray1 = System.Text.Encoding.UTF8.GetBytes(reqstring)
        req.ContentType = "application/x-www-form-urlencoded"
        req.ContentLength = reqarray1.Length
        Dim dataStream As Stream = req.GetRequestStream()
        dataStream.Write(reqarray1, 0, reqarray1.Length)
        dataStream.Close()

        Dim res As WebResponse = req.GetResponse()
        dataStream = res.GetResponseStream()
        ' Open the stream using a StreamReader for easy access.
        Dim reader As New StreamReader(dataStream)
        ' Read the content.
        Dim responseFromServer As String = reader.ReadToEnd()
        Dim Jser As New JavaScriptSerializer
        Dim mydata As Object = Jser.Deserialize(Of Object)(responseFromServer)
        Dim TrackingDetail As String = ""
        Dim i As Integer
        ' Each Tracking Detail entry becomes Activity_datetime, a tab and Status, with a line
        ' break before every entry but the first. Two entries, Booked then Delivered, give two
        ' lines ending in "Delivered", which the handlers treat as final.
        For i = 0 To CType(mydata("packet_list")(0)("Tracking Detail"), System.Collections.ICollection).Count - 1
            TrackingDetail = TrackingDetail & IIf(TrackingDetail.Length = 0, "", vbNewLine) _
                        & mydata("packet_list")(0)("Tracking Detail")(i)("Activity_datetime") & vbTab _
                        & mydata("packet_list")(0)("Tracking Detail")(i)("Status")
        Next

        ' Backslashes are doubled and single quotes become backticks, so stored text can differ
        ' from the service text at those characters.
        ExecuteQuery("update couriershipments set  TrackingDetail='" & Replace(Replace(TrackingDetail, "\", "\\"), "'", "`") & "' where courierShipment_id = (" & courierShipment_id & ")")

        reader.Close()
        dataStream.Close()
        res.Close()
        Request_Leopard_TrackingDetail = TrackingDetail
        Exit Function
err:
        ' Reached from any error; if it happens before the update, TrackingDetail is left
        ' unchanged.
        Request_Leopard_TrackingDetail = "Err"
    End Function
    ''' <summary>
    ''' Books a packet and returns the service's raw JSON reply as a string. A failure opening the
    ''' request stream or getting the response comes back as a JSON object with status 0 and an
    ''' error text instead of an exception.
    ''' </summary>
    Private Function Book_Packet(ByVal api_key As String, ByVal api_pwd As String, ByVal booked_packet_weight As Integer, ByVal booked_packet_vol_weight_w As Integer, _
                                 ByVal booked_packet_vol_weight_h As Integer, ByVal booked_packet_vol_weight_l As Integer, ByVal booked_packet_no_piece As Integer, _
                                 ByVal booked_packet_collect_amount As Integer, ByVal booked_packet_order_id As String, ByVal origin_city As String, _
                                 ByVal destination_city As String, ByVal shipment_id As Integer, ByVal shipment_name_eng As String, ByVal shipment_email As String, _
                                 ByVal shipment_phone As String, ByVal shipment_address As String, ByVal consignment_name_eng As String, ByVal consignment_email As String, _
                                 ByVal consignment_phone As String, ByVal consignment_phone_two As String, ByVal consignment_phone_three As String, _
                                 ByVal consignment_address As String, ByVal special_instructions As String, ByVal shipment_type As String, ByVal custom_data As String, _
                                  ByVal return_address As String, ByVal return_city As Integer, ByVal is_vpc As Integer) As String

        Dim req As WebRequest = WebRequest.Create(My.Settings.CourierMerchantApi_Url & "bookPacket/format/json/")
        req.Method = "POST"
        ' Text fields are URL-encoded; the Integer fields are appended as their decimal text.
        Dim reqstring As String = "api_key=" & WebUtility.UrlEncode(api_key) & "&api_password=" & WebUtility.UrlEncode(api_pwd) _
                                  & "&booked_packet_weight=" & booked_packet_weight _
                                  & "&booked_packet_vol_weight_w=" & booked_packet_vol_weight_w _
                                  & "&booked_packet_vol_weight_h=" & booked_packet_vol_weight_h _
                                  & "&booked_packet_vol_weight_l=" & booked_packet_vol_weight_l _
                                  & "&booked_packet_no_piece=" & booked_packet_no_piece _
                                  & "&booked_packet_collect_amount=" & booked_packet_collect_amount _
                                  & "&booked_packet_order_id=" & WebUtility.UrlEncode(booked_packet_order_id) _
                                  & "&origin_city=" & WebUtility.UrlEncode(origin_city) _
                                  & "&destination_city=" & WebUtility.UrlEncode(destination_city) _
                                  & "&shipment_id=" & shipment_id _
                                  & "&shipment_name_eng=" & WebUtility.UrlEncode(shipment_name_eng) _
                                  & "&shipment_email=" & WebUtility.UrlEncode(shipment_email) _
                                  & "&shipment_phone=" & WebUtility.UrlEncode(shipment_phone) _
                                  & "&shipment_address=" & WebUtility.UrlEncode(shipment_address) _
                                  & "&consignment_name_eng=" & WebUtility.UrlEncode(consignment_name_eng) _
                                  & "&consignment_email=" & WebUtility.UrlEncode(consignment_email) _
                                  & "&consignment_phone=" & WebUtility.UrlEncode(consignment_phone) _
                                  & "&consignment_phone_two=" & WebUtility.UrlEncode(consignment_phone_two) _
                                  & "&consignment_phone_three=" & WebUtility.UrlEncode(consignment_phone_three) _
                                  & "&consignment_address=" & WebUtility.UrlEncode(consignment_address) _
                                  & "&special_instructions=" & WebUtility.UrlEncode(special_instructions) _
                                  & "&shipment_type=" & WebUtility.UrlEncode(shipment_type) _
                                  & "&custom_data=" & WebUtility.UrlEncode(custom_data) _
                                  & "&return_address=" & WebUtility.UrlEncode(return_address) _
                                  & "&return_city=" & return_city _
                                  & "&is_vpc=" & is_vpc
        Dim reqarray1() As Byte
        reqarray1 = System.Text.Encoding.UTF8.GetBytes(reqstring)
        req.ContentType = "application/x-www-form-urlencoded"
        req.ContentLength = reqarray1.Length
        Dim dataStream As Stream
        Try
            dataStream = req.GetRequestStream()
        Catch ex As Exception
            ' Err.Description carries the caught exception's message here, and serializing the
            ' dictionary escapes any quotes in it.
            Book_Packet = New JavaScriptSerializer().Serialize(New Dictionary(Of String, Object) From {{"status", 0}, {"error", Err.Description}})
            Exit Function
        End Try

        dataStream.Write(reqarray1, 0, reqarray1.Length)
        dataStream.Close()
        Dim res As WebResponse
        Try
            res = req.GetResponse()
        Catch ex As Exception
            ' Any exception from GetResponse, including an HTTP error status raised as a
            ' WebException, is reported with the fixed text No Internet.
            Book_Packet = "{""status"":0,""error"":""No Internet""}"
            Exit Function
        End Try

        dataStream = res.GetResponseStream()
        ' Open the stream using a StreamReader for easy access.
        Dim reader As New StreamReader(dataStream)
        ' Read the content.
        Dim responseFromServer As String = reader.ReadToEnd()
        ' The body is returned unparsed; the caller reads success from its fields.
        Book_Packet = responseFromServer
        res.Close()

        Exit Function

    End Function
    ''' <summary>
    ''' Returns the id of the city whose name matches CityName_Input ignoring case and which lists
    ''' ShipmentType_Input among its shipment types. A network failure, or no such city, returns 0.
    ''' </summary>
    Private Function Get_CityID_Leopard(ByVal api_key As String, ByVal api_pwd As String, ByVal CityName_Input As String, ByVal ShipmentType_Input As String) As Integer

        Dim url As String = My.Settings.CourierMerchantApi_Url & "getAllCities/format/json/"

        Dim responseData As String = ""
        ' Unlike the other calls, this one sends the credentials as a JSON body.
        Dim postData As String = "{""api_key"":""" & api_key & """,""api_password"":""" & api_pwd & """}"

        Try
            Dim webClient As New System.Net.WebClient
            webClient.Headers("content-type") = "application/json"

            Dim byteRequest As Byte() = System.Text.Encoding.UTF8.GetBytes(postData)
            Dim byteResponse As Byte() = webClient.UploadData(url, "POST", byteRequest)

            responseData = System.Text.Encoding.UTF8.GetString(byteResponse)
        Catch ex As Exception
            responseData = "Error: " & ex.Message
            Return 0
        End Try
        Dim CityNameFind As Boolean = False
        Dim ShipmentTypeFind As Boolean = False
        Dim obj As JObject = JObject.Parse(responseData)
        Dim strValue As String
        Dim strName As String
        Dim intValue As Integer
        ' Each city_list entry carries an id, a name and a shipment_type array.
        For x As Integer = 0 To obj("city_list").Count - 1
            intValue = CType(obj("city_list")(x)("id").ToString, Integer)  ' CitiID 
            strName = obj("city_list")(x)("name").ToString
            If UCase(CityName_Input) = UCase(strName) Then
                CityNameFind = True
                For yy As Integer = 0 To obj("city_list")(x)("shipment_type").Count - 1
                    strValue = obj("city_list")(x)("shipment_type")(yy).ToString

                    If UCase(ShipmentType_Input) = UCase(strValue) Then
                        ShipmentTypeFind = True
                        ' GoTo leaves both loops at once, keeping intValue at this city's id.
                        GoTo CitySearchDone
                    End If
                Next
            End If
        Next
CitySearchDone:
        ' Both flags are required. If a city matched by name but lacked the type, scanning goes on
        ' and intValue ends at a later city's id. ShipmentTypeFind stays False in that case, so 0
        ' is returned.
        If CityNameFind And ShipmentTypeFind Then
            Return intValue
        End If
        Return 0
    End Function

End Class
