' Stands in for the courier's web service that Frm_ShipmentCollection calls (settings
' CourierService_Url, CourierServiceHttp_Url, CourierMerchantApi_Url, served under /courier/):
' bookPacket stores a packet and returns its tracking number and slip link; trackBookedPacket
' returns the stored status, weight and tracking detail of booked packets; deliver/<track number>
' (the courier's own report that a packet reached its consignee) makes a packet "Delivered", the
' last line of its tracking detail; getPaymentDetails and getShippingCharges compute the courier's
' payment and charges of stored packets; getAllCities lists the cities it serves. Packets are kept
' in packets.json in its folder; each request needs an API key and password, and a packet is seen
' only with the key that booked it.
Imports System.IO
Imports System.Web.Script.Serialization

Namespace StandIns
    Public Class CourierService
        Private ReadOnly Folder As String
        Private ReadOnly BaseUrl As String
        Private ReadOnly Json As New JavaScriptSerializer()
        Private ReadOnly Gate As New Object()

        ' Cities served, with the shipment types each takes.
        Private Shared ReadOnly Cities As String() = {"Karachi", "Lahore", "Islamabad", "Rawalpindi", "Faisalabad", "Multan", "Peshawar", "Quetta", "Hyderabad", "Sialkot", "Gujranwala", "Sukkur"}
        Private Shared ReadOnly ShipmentTypes As String() = {"overnight", "overland", "detain"}

        ' Tariff: the first half kilogram, each further half kilogram, cash handling on the amount
        ' collected, fuel surcharge and sales tax on the charges.
        Private Const FirstHalfKg As Decimal = 150D, NextHalfKg As Decimal = 90D
        Private Const CashHandlingPercent As Decimal = 1D, FuelSurchargePercent As Decimal = 12D, GstPercent As Decimal = 16D

        Public Sub New(ByVal Folder As String, ByVal BaseUrl As String)
            Me.Folder = Folder
            Me.BaseUrl = BaseUrl
            Directory.CreateDirectory(Folder)
        End Sub

        Public Function Handle(ByVal Route As String, ByVal Query As Specialized.NameValueCollection, ByVal Body As String) As Answer
            SyncLock Gate
                Select Case Route.TrimEnd("/"c)
                    Case "api/bookPacket/format/json"
                        Return Book(FormFields(Body))
                    Case "webservice/trackBookedPacket"
                        Return Track(FormFields(Body))
                    Case "webservice/getPaymentDetails/format/json"
                        Return Payments(Query)
                    Case "webservice/getShippingCharges/format/json"
                        Return Charges(Query)
                    Case "api/getAllCities/format/json"
                        Return AllCities(Body)
                End Select
                If Route.StartsWith("slip/") Then Return Slip(Route.Substring("slip/".Length))
                If Route.StartsWith("deliver/") Then Return Deliver(Route.Substring("deliver/".Length))
                Return New Answer(404, "text/plain", "Not found: " & Route)
            End SyncLock
        End Function

        Private Function Book(ByVal F As Specialized.NameValueCollection) As Answer
            Dim Refused As String = CheckKey(F("api_key"), F("api_password"))
            If Refused Is Nothing Then
                If ToDecimal(F("booked_packet_weight")) <= 0 Then Refused = "Packet weight is required"
                If Not IsCity(F("origin_city")) Then Refused = "Origin city is not served: " & F("origin_city")
                If Not IsCity(F("destination_city")) Then Refused = "Destination city is not served: " & F("destination_city")
                If If(F("consignment_name_eng"), "").Trim() = "" Then Refused = "Consignee name is required"
                If If(F("consignment_address"), "").Trim() = "" Then Refused = "Consignee address is required"
                If If(F("consignment_phone"), "").Trim() = "" Then Refused = "Consignee phone is required"
            End If
            If Refused IsNot Nothing Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", Refused}})
            Dim Packets As List(Of Dictionary(Of String, Object)) = Load()
            Dim TrackNumber As String = "LE" & (7512000 + Packets.Count + 1).ToString()
            Dim Booked As DateTime = DateTime.Now
            Dim Packet As New Dictionary(Of String, Object)
            For Each Name As String In F.AllKeys
                If Name <> "api_password" Then Packet(Name) = F(Name)
            Next
            Packet("track_number") = TrackNumber
            Packet("booking_date") = Booked.ToString("yyyy-MM-dd HH:mm:ss")
            Packet("status") = "Consignment Booked"
            Packet("invoice_no") = "INV-" & TrackNumber
            Packets.Add(Packet)
            Save(Packets)
            Return Reply(New Dictionary(Of String, Object) From {{"status", 1}, {"error", 0}, {"track_number", TrackNumber}, {"slip_link", BaseUrl & "slip/" & TrackNumber}})
        End Function

        Private Function Track(ByVal F As Specialized.NameValueCollection) As Answer
            Dim Refused As String = CheckKey(F("api_key"), F("api_password"))
            If Refused IsNot Nothing Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", Refused}, {"packet_list", New Object() {}}})
            Dim List As New List(Of Object)
            For Each Packet In Find(F("api_key"), F("track_numbers"))
                List.Add(New Dictionary(Of String, Object) From {
                    {"track_number", Packet("track_number")},
                    {"booked_packet_status", Packet("status")},
                    {"booking_date", Packet("booking_date")},
                    {"booked_packet_weight", Packet("booked_packet_weight")},
                    {"arival_dispatch_weight", ToDecimal(CStr(Packet("booked_packet_weight")))},
                    {"origin_city", Packet("origin_city")}, {"destination_city", Packet("destination_city")},
                    {"consignment_name_eng", Packet("consignment_name_eng")},
                    {"Tracking Detail", Activities(Packet)}})
            Next
            If List.Count = 0 Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", "No packet found"}, {"packet_list", New Object() {}}})
            Return Reply(New Dictionary(Of String, Object) From {{"status", 1}, {"error", 0}, {"packet_list", List}})
        End Function

        Private Function Payments(ByVal Q As Specialized.NameValueCollection) As Answer
            Dim Refused As String = CheckKey(Q("api_key"), Q("api_password"))
            If Refused IsNot Nothing Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", Refused}, {"payment_list", New Object() {}}})
            Dim List As New List(Of Object)
            For Each Packet In Find(Q("api_key"), Q("cn_numbers"))
                Dim C As Dictionary(Of String, Object) = Charge(Packet)
                Dim Due As Decimal = ToDecimal(CStr(Packet("booked_packet_collect_amount"))) - CDec(C("net_charges"))
                List.Add(New Dictionary(Of String, Object) From {
                    {"booked_packet_cn", Packet("track_number")},
                    {"status", If(CStr(Packet("status")) = "Delivered", "Paid", "Pending")},
                    {"invoice_cheque_no", Packet("invoice_no")},
                    {"invoice_cheque_date", CStr(Packet("booking_date")).Substring(0, 10)},
                    {"payment_method", "Cheque"},
                    {"message", "Amount payable to shipper: " & Due.ToString("0.00", Globalization.CultureInfo.InvariantCulture)},
                    {"slip_link", BaseUrl & "slip/" & CStr(Packet("track_number"))}})
            Next
            If List.Count = 0 Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", "No packet found"}, {"payment_list", New Object() {}}})
            Return Reply(New Dictionary(Of String, Object) From {{"status", 1}, {"error", 0}, {"payment_list", List}})
        End Function

        Private Function Charges(ByVal Q As Specialized.NameValueCollection) As Answer
            Dim Refused As String = CheckKey(Q("api_key"), Q("api_password"))
            If Refused IsNot Nothing Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", Refused}, {"data", New Object() {}}})
            Dim List As New List(Of Object)
            For Each Packet In Find(Q("api_key"), Q("cn_numbers"))
                List.Add(Charge(Packet))
            Next
            If List.Count = 0 Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", "No packet found"}, {"data", New Object() {}}})
            Return Reply(New Dictionary(Of String, Object) From {{"status", 1}, {"error", 0}, {"data", List}})
        End Function

        ' The charges of a packet: the greater of its weight and its volume weight (w x h x l / 5000,
        ' in centimetres), in half kilograms, at the tariff.
        Private Function Charge(ByVal Packet As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
            Dim Kg As Decimal = ToDecimal(CStr(Packet("booked_packet_weight"))) / 1000D
            Dim VolumeKg As Decimal = ToDecimal(Text(Packet, "booked_packet_vol_weight_w")) * ToDecimal(Text(Packet, "booked_packet_vol_weight_h")) * ToDecimal(Text(Packet, "booked_packet_vol_weight_l")) / 5000D
            Dim Charged As Decimal = Math.Ceiling(Math.Max(Kg, VolumeKg) * 2D) / 2D
            If Charged < 0.5D Then Charged = 0.5D
            Dim Shipment As Decimal = FirstHalfKg + (Charged - 0.5D) * 2D * NextHalfKg
            Dim CashHandling As Decimal = Math.Round(ToDecimal(Text(Packet, "booked_packet_collect_amount")) * CashHandlingPercent / 100D, 2)
            Dim Fuel As Decimal = Math.Round(Shipment * FuelSurchargePercent / 100D, 2)
            Dim Net As Decimal = Shipment + CashHandling + Fuel
            Dim Gst As Decimal = Math.Round(Net * GstPercent / 100D, 2)
            Return New Dictionary(Of String, Object) From {
                {"booked_packet_cn", Packet("track_number")},
                {"invoice_cheque_no", Packet("invoice_no")},
                {"invoice_cheque_date", CStr(Packet("booking_date")).Substring(0, 10)},
                {"billing_method", If(VolumeKg > Kg, "Volumetric", "Weight")},
                {"weight_charged", Charged}, {"shipment_charges", Shipment},
                {"cash_handling_charges", CashHandling}, {"return_charges", 0D}, {"insurance_charges", 0D},
                {"fuel_surcharge_percentage", FuelSurchargePercent}, {"fuel_surcharge_amount", Fuel},
                {"gst", GstPercent}, {"gst_amount", Gst}, {"net_charges", Net}, {"gross_charges", Net + Gst}}
        End Function

        Private Function AllCities(ByVal Body As String) As Answer
            Dim Request As Dictionary(Of String, Object) = Nothing
            Try
                Request = Json.Deserialize(Of Dictionary(Of String, Object))(Body)
            Catch
            End Try
            Dim Key As Object = Nothing, Password As Object = Nothing
            If Request IsNot Nothing Then Request.TryGetValue("api_key", Key) : Request.TryGetValue("api_password", Password)
            Dim Refused As String = CheckKey(CStr(Key), CStr(Password))
            If Refused IsNot Nothing Then Return Reply(New Dictionary(Of String, Object) From {{"status", 0}, {"error", Refused}, {"city_list", New Object() {}}})
            Dim List As New List(Of Object)
            For I As Integer = 0 To Cities.Length - 1
                List.Add(New Dictionary(Of String, Object) From {{"id", I + 1}, {"name", Cities(I)}, {"shipment_type", ShipmentTypes}})
            Next
            Return Reply(New Dictionary(Of String, Object) From {{"status", 1}, {"error", 0}, {"city_list", List}})
        End Function

        ' What befell a packet, oldest first: its booking, then its delivery.
        Private Shared Function Activities(ByVal Packet As Dictionary(Of String, Object)) As Object()
            Dim List As New List(Of Object) From {New Dictionary(Of String, Object) From {{"Status", "Consignment Booked"}, {"Activity_datetime", Packet("booking_date")}}}
            If Packet.ContainsKey("delivery_date") Then List.Add(New Dictionary(Of String, Object) From {{"Status", "Delivered"}, {"Activity_datetime", Packet("delivery_date")}})
            Return List.ToArray()
        End Function

        ' The courier's report that a packet reached its consignee.
        Private Function Deliver(ByVal TrackNumber As String) As Answer
            Dim Packets As List(Of Dictionary(Of String, Object)) = Load()
            For Each Packet In Packets
                If CStr(Packet("track_number")) = TrackNumber Then
                    Packet("status") = "Delivered"
                    Packet("delivery_date") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
                    Save(Packets)
                    Return New Answer(200, "text/plain", "Delivered " & TrackNumber)
                End If
            Next
            Return New Answer(404, "text/plain", "No packet " & TrackNumber)
        End Function

        ' The booking slip of a packet, as the program opens its slip link.
        Private Function Slip(ByVal TrackNumber As String) As Answer
            For Each Packet In Load()
                If CStr(Packet("track_number")) = TrackNumber Then
                    Dim Html As New System.Text.StringBuilder("<html><body><h1>Booking slip " & TrackNumber & "</h1><table>")
                    For Each Pair In Packet
                        Html.Append("<tr><td>" & Net.WebUtility.HtmlEncode(Pair.Key) & "</td><td>" & Net.WebUtility.HtmlEncode(Convert.ToString(Pair.Value)) & "</td></tr>")
                    Next
                    Return New Answer(200, "text/html", Html.Append("</table></body></html>").ToString())
                End If
            Next
            Return New Answer(404, "text/plain", "No packet " & TrackNumber)
        End Function

        Private Function Find(ByVal Key As String, ByVal Numbers As String) As List(Of Dictionary(Of String, Object))
            Dim Wanted As New HashSet(Of String)(If(Numbers, "").Split(","c).Select(Function(N) N.Trim()).Where(Function(N) N <> ""))
            Return Load().Where(Function(P) Wanted.Contains(CStr(P("track_number"))) AndAlso CStr(P("api_key")) = Key).ToList()
        End Function

        Private Shared Function CheckKey(ByVal Key As String, ByVal Password As String) As String
            If String.IsNullOrWhiteSpace(Key) OrElse String.IsNullOrWhiteSpace(Password) Then Return "Invalid API key or password"
            Return Nothing
        End Function

        Private Shared Function IsCity(ByVal Name As String) As Boolean
            Return Name IsNot Nothing AndAlso (Cities.Any(Function(C) String.Equals(C, Name.Trim(), StringComparison.OrdinalIgnoreCase)) OrElse
                (Integer.TryParse(Name, Nothing) AndAlso CInt(Name) >= 1 AndAlso CInt(Name) <= Cities.Length))
        End Function

        Private Shared Function Text(ByVal Packet As Dictionary(Of String, Object), ByVal Name As String) As String
            Dim Value As Object = Nothing
            Packet.TryGetValue(Name, Value)
            Return Convert.ToString(Value)
        End Function

        Private Shared Function ToDecimal(ByVal Value As String) As Decimal
            Dim Result As Decimal
            Decimal.TryParse(Value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, Result)
            Return Result
        End Function

        Private Function Reply(ByVal Value As Object) As Answer
            Return New Answer(200, "application/json", Json.Serialize(Value))
        End Function

        Private Function Load() As List(Of Dictionary(Of String, Object))
            Dim Store As String = Path.Combine(Folder, "packets.json")
            If Not File.Exists(Store) Then Return New List(Of Dictionary(Of String, Object))
            Return Json.Deserialize(Of List(Of Dictionary(Of String, Object)))(File.ReadAllText(Store))
        End Function

        Private Sub Save(ByVal Packets As List(Of Dictionary(Of String, Object)))
            File.WriteAllText(Path.Combine(Folder, "packets.json"), Json.Serialize(Packets))
        End Sub
    End Class
End Namespace
