' Handles three toolbar actions on the rows ticked in the "Selected" column of Grd_Results:
' printing a report filtered to those shipments, sending a message for each one, and refreshing
' courier payment details from the courier's web API. Each handler first asks the rights table
' whether the logged-in user holds a named access type (Print, SMS or Edit) on the module whose id
' is in the form's Tag, and stops if no row comes back. The message and payment handlers untick
' each row once it has been handled. The payment refresh reads JSON from the URL in
' My.Settings.CourierService_Url and writes the receipt fields back to couriershipments, passing
' each value through SqlText.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    Private Sub tb_actionPrintDataSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_actionPrintDataSelected.Click
        ' Any returned row grants access, so the check depends only on the row count; a user with
        ' no Print right on this module gets an empty table.
        Dim rsRights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If rsRights.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        Log(Me.Tag, "PRINT RESULTS", Txt_DisplayId.Text)

        Dim selected_txt As String = ""
        Dim isSelected As Boolean
        ' Builds a comma list of the ticked shipment ids, e.g. ticked ids 12 and 15 give "12,15".
        For i = 0 To Grd_Results.RowCount - 1
            isSelected = Grd_Results.Rows(i).Cells("Selected").Value
            If isSelected = True Then
                selected_txt = IIf(selected_txt = "", Grd_Results.Rows(i).Cells("courierShipment_id").Value, selected_txt & "," & Grd_Results.Rows(i).Cells("courierShipment_id").Value)
            End If
        Next
        If selected_txt.Length > 0 Then
            ' With the example ids, the filter reads {couriershipments.courierShipment_id} in
            ' [12,15].
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{couriershipments.courierShipment_id} in [" & selected_txt & "]"
            Dim a_Report_Document As Object = Nothing
            ' Only PrintType_Id 1 maps to a report; any other value leaves the report source as
            ' Nothing.
            Select Case PrintType_Id
                Case 1
                    a_Report_Document = New Dsr_ShipmentsReport
            End Select
            Frm_PrintPreview.rpt_Viewer.ReportSource = a_Report_Document
            Frm_PrintPreview.MdiParent = mdiMain
            Frm_PrintPreview.Show()
        End If
    End Sub

    Private Sub Tb_SelectedWhatsApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SelectedWhatsApp.Click
        ' Same rights check as printing, here against the 'SMS' access type.
        Dim rsRights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='SMS'))", "rights")
        If rsRights.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        Log(Me.Tag, "WA Bulk", Txt_DisplayId.Text)

        Dim selected_txt As String = ""
        Dim isSelected As Boolean
        For i = 0 To Grd_Results.RowCount - 1
            isSelected = Grd_Results.Rows(i).Cells("Selected").Value
            If isSelected = True Then
                ' Every ticked row adds its own line, which starts with a newline, so the
                ' confirmation prompt lists one shipment per line.
                selected_txt = selected_txt & vbNewLine &
                                "Packet Id: " & Grd_Results.Rows(i).Cells("Packet Id").Value & vbTab &
                                "Consignee Name: " & Grd_Results.Rows(i).Cells("Consignee Name").Value & "-" & Grd_Results.Rows(i).Cells("Consignee City").Value & vbTab &
                                "Amount: " & Grd_Results.Rows(i).Cells("Booked Amount").Value
            End If
        Next
        ' With nothing ticked, the handler ends before asking anything.
        If Len(selected_txt) = 0 Then Exit Sub
        Dim ans = MsgBox("Do you want to send WhatsApp to following ?" & vbNewLine & selected_txt, vbQuestion + vbYesNo)
        selected_txt = ""
        If ans = vbYes Then
            ' The second pass reads the checkboxes again, so messages go to the same rows listed
            ' in the prompt.
            For i = 0 To Grd_Results.RowCount - 1
                isSelected = Grd_Results.Rows(i).Cells("Selected").Value
                If isSelected = True Then
                    WA_ShipperConsignee_Text(Grd_Results.Rows(i).Cells("courierShipment_id").Value)
                    ' Flipping the tick clears it, so running the action again does not repeat
                    ' these rows.
                    Grd_Results.Rows(i).Cells("Selected").Value = Not Grd_Results.Rows(i).Cells("Selected").Value
                End If
            Next
            MsgBox("Job done")
        End If
    End Sub

    Private Sub Tb_SelectedUpdateCourierChq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SelectedUpdateCourierChq.Click
        ' Updating receipts needs the 'Edit' access type.
        Dim rsRights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If rsRights.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Dim ans = MsgBox("Do you want to update Courier-receipt(s)?", vbQuestion + vbYesNo)
        Dim selected_txt As String = ""
        If ans = vbYes Then
            For i = 0 To Grd_Results.RowCount - 1
                Dim isSelected As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
                Dim isValid As Boolean = False
                ' A row qualifies only when it is ticked and its tracking id is not empty, "0" or
                ' "-".
                If isSelected And Grd_Results.Rows(i).Cells("Courier Tracking Id").Value <> "" And Grd_Results.Rows(i).Cells("Courier Tracking Id").Value <> "0" And Grd_Results.Rows(i).Cells("Courier Tracking Id").Value <> "-" Then
' Retry jumps back here, so the tracking detail is read again from the database before each new
' attempt.
check_again:
                    Dim rs As DataSet = MyDataSet("select TrackingDetail from couriershipments where courierShipment_id=" & Grd_Results.Rows(i).Cells("courierShipment_id").Value, "couriershipments")
                    ' Only shipments whose stored tracking detail ends with "Delivered" or "Return
                    ' To Sender" go further; other rows are passed over silently and stay ticked.
                    If rs.Tables(0).Rows(0).Item(0).ToString.EndsWith("Delivered") Or rs.Tables(0).Rows(0).Item(0).ToString.EndsWith("Return To Sender") Then
                        ' Looks up the courier company's customer record for the current fiscal
                        ' year and company, with API_ManualConnected=1, to get its API_Key and
                        ' API_Password; if none matches, the row is skipped.
                        Dim rsCompanyKey As DataSet = MyDataSet("select * from customers where customer_id=" & Grd_Results.Rows(i).Cells("CourierCompany_Id").Value & " and API_ManualConnected=1 and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & CourierCompany_VoucherTypeId, "customers")
                        If rsCompanyKey.Tables(0).Rows.Count > 0 Then
                            Try
                                ' Any exception from the request counts as a failure, the same as
                                ' a False result.
                                isValid = Request_Leopard_Payment_Status(rsCompanyKey.Tables(0).Rows(0).Item("API_Key"), rsCompanyKey.Tables(0).Rows(0).Item("API_Password"), Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, Grd_Results.Rows(i).Cells("courierShipment_id").Value)
                            Catch ex As Exception
                                isValid = False
                            End Try
                            If Not isValid Then
                                ' Abort ends the whole handler without the final message, Retry
                                ' restarts this row at the tracking check, and Ignore moves on and
                                ' leaves the row ticked.
                                ans = MessageBox.Show("Error at shipment " & Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, "Belralix DorneMex.Net", MessageBoxButtons.AbortRetryIgnore)
                                If ans = vbAbort Then Exit Sub
                                If ans = vbRetry Then GoTo check_again
                                GoTo next_record
                            End If
                            Try
                                ' If the shipping-charges request fails and the user picks Retry,
                                ' the payment status is requested again as well.
                                isValid = Request_Leopard_ShippingCharges(rsCompanyKey.Tables(0).Rows(0).Item("API_Key"), rsCompanyKey.Tables(0).Rows(0).Item("API_Password"), Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, Grd_Results.Rows(i).Cells("courierShipment_id").Value)
                            Catch ex As Exception
                                isValid = False
                            End Try
                            If Not isValid Then
                                ans = MessageBox.Show("Error at shipment " & Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, "Belralix DorneMex.Net", MessageBoxButtons.AbortRetryIgnore)
                                If ans = vbAbort Then Exit Sub
                                If ans = vbRetry Then GoTo check_again
                                GoTo next_record
                            End If
                            'REVERSE
                            Grd_Results.Rows(i).Cells("Selected").Value = Not Grd_Results.Rows(i).Cells("Selected").Value
                            FindInGrid(Grd_Results, Grd_Results.Rows(i).Cells("Courier Tracking Id").Value, False, Grd_Results.Rows(i).Cells("Courier Tracking Id").ColumnIndex)
                            ' Lets the grid repaint between rows during a long run.
                            Application.DoEvents()
                        End If
                    End If
' Rows that are ignored or do not qualify continue from here.
next_record:
                End If
            Next
            MessageBox.Show("Job finished", "Belralix DorneMex.Net", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Function Request_Leopard_Payment_Status(ByVal api_key As String, ByVal api_password As String, ByVal cn_numbers As String, ByVal courierShipment_id As Long) As Boolean
        ' Every query value is percent-encoded; cn_numbers carries the single tracking id of one
        ' grid row.
        Dim leopardUrl = My.Settings.CourierService_Url & "getPaymentDetails/format/json/?api_key=" & Uri.EscapeDataString(api_key) & "&api_password=" & Uri.EscapeDataString(api_password) & "&cn_numbers=" & Uri.EscapeDataString(cn_numbers)
        ' The Or adds TLS 1.2 to the protocols already enabled rather than replacing them, and the
        ' setting applies to the whole process.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.ServicePointManager.SecurityProtocol Or System.Net.SecurityProtocolType.Tls12
        Dim leopardClient As New System.Net.WebClient
        ' WebClient throws on an HTTP error status, and the caller's Try treats that as a failure.
        Dim leopardResponse As String = leopardClient.DownloadString(leopardUrl)
        Console.WriteLine(leopardResponse)
        leopardClient.Dispose()

        ' Deserialize JSON string
        Dim oJS As New System.Web.Script.Serialization.JavaScriptSerializer()
        ' Deserializing to Object turns JSON objects into dictionaries and arrays into object
        ' arrays, so the late-bound indexing below reads the first entry of payment_list; a
        ' missing or empty list throws.
        Dim oRootObject As Object = oJS.Deserialize(Of Object)(leopardResponse)
        ' Every field is escaped through SqlText before it is placed inside quotes in the update
        ' statement.
        ExecuteQuery("update couriershipments set  " &
                                           "receipt_status               ='" & SqlText(oRootObject("payment_list")(0)("status")) & "'" &
                                           ",receipt_invoice_cheque_no    ='" & SqlText(oRootObject("payment_list")(0)("invoice_cheque_no")) & "'" &
                                           ",receipt_invoice_cheque_date  =" & IIf(IsDate(oRootObject("payment_list")(0)("invoice_cheque_date")), "'" & SqlText(oRootObject("payment_list")(0)("invoice_cheque_date")) & "'", "'1901-01-01'") &
                                           ",receipt_payment_method       ='" & SqlText(oRootObject("payment_list")(0)("payment_method")) & "'" &
                                           ",receipt_message              ='" & SqlText(oRootObject("payment_list")(0)("message")) & "'" &
                                           ",receipt_slip_link            ='" & SqlText(oRootObject("payment_list")(0)("slip_link")) & "'" &
                                           " where courierShipment_id = (" & courierShipment_id & ")")
        ' The function only returns True; a failure reaches the caller as an exception.
        Return True
    End Function

    ''' <summary>
    ''' Turns a JSON value of any type into escaped text for a quoted SQL literal; numbers pass
    ''' through CStr first.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Dim text As String = CStr(value)
        ' A JSON null becomes empty text before it reaches EscapeString.
        If text Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(text)
    End Function
End Class
