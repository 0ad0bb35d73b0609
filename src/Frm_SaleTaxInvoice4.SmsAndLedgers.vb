' Sends invoice text messages, reads the customer's previous balance, and stores the contra ledger
' settings for this voucher type. HTTPrequest_Handler is reached from the Bw_SmsHttp worker and
' reads controls through UiText so that each read runs on the UI thread. SmsGsm instead queues
' rows in the local sms table. Bw_PartyBalance runs a balance stored procedure on its own
' connection and leaves the result in Pbal. Its completion handler shows Pbal, recomputes the
' totals and stops the blink timer. The contra handlers save each choice to vouchertype_trans,
' keyed by Me.Tag, fiscal year and company.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Newtonsoft
Imports System.Web
Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.DataTable

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Public Sub HTTPrequest_Handler()
        ' Every control read goes through UiText because this method runs on Bw_SmsHttp's worker
        ' thread.
        Dim b_Customer As String = UiText(Txt_Name)
        Dim b_Invoice As String = UiText(Txt_DisplayId)
        Dim b_Amount As String = UiText(Txt_TotalAfterSpecialDiscount)
        Dim b_Date As String = UiText(Dt_SaleTax)
        Dim str_NumberSMS As String = ""
        Dim ds_Sms As System.Data.DataSet
        ' With no template row the text stays "", and the request is still sent with an empty
        ' message.
        ds_Sms = Common.MyDataSet("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
        If ds_Sms.Tables(0).Rows.Count > 0 Then
            str_NumberSMS = ds_Sms.Tables(0).Rows(0)("SmsString_Text")
            str_NumberSMS = Replace(str_NumberSMS, "@@1", b_Customer)
            str_NumberSMS = Replace(str_NumberSMS, "@@2", b_Invoice)
            str_NumberSMS = Replace(str_NumberSMS, "@@3", b_Amount)
            str_NumberSMS = Replace(str_NumberSMS, "@@4", b_Date)
        End If
        ' Escaping happens after substitution so spaces and "&" in values cannot split the URL;
        ' "Rs 500" becomes "Rs%20500".
        str_NumberSMS = Uri.EscapeDataString(str_NumberSMS)
        Dim myStreeUrl As String = SmsGateway
        myStreeUrl = Replace(myStreeUrl, "@@1", UiText(Txt_CellNumber))
        myStreeUrl = Replace(myStreeUrl, "@@2", str_NumberSMS)
        Dim TermRequest As System.Net.WebRequest = System.Net.WebRequest.Create(myStreeUrl)
        TermRequest.Method = "POST"
        Dim myData As String = "This is a test that posts this string to a Web server."
        Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(myData)
        TermRequest.ContentType = "application/x-www-form-urlencoded"
        TermRequest.ContentLength = byteArray.Length
        Dim dataStream As Stream
        Try
            ' Opening the request stream is the first network step, so a failed connection usually
            ' shows up here.
            dataStream = TermRequest.GetRequestStream()
        Catch ex As Exception
            ' MsgBox runs through Invoke on the UI thread, because this code runs off it.
            Me.Invoke(New MethodInvoker(Sub() MsgBox("No internet connection", MsgBoxStyle.Critical)))
            Exit Sub
        End Try

        dataStream.Write(byteArray, 0, byteArray.Length)
        dataStream.Close()
        Dim TermResponse As WebResponse
        Try
            ' GetResponse raises a WebException both when the connection fails and when the server
            ' returns an HTTP error status. Both cases end up in the same message.
            TermResponse = TermRequest.GetResponse()
        Catch ex As Exception
            Me.Invoke(New MethodInvoker(Sub() MsgBox("No Internet Connectivity", MsgBoxStyle.Critical)))
            Exit Sub
        End Try
        Try
            dataStream = TermResponse.GetResponseStream()
            Dim os_sreader As StreamReader = New StreamReader(dataStream)
            Dim TermResponseFromServer As String = os_sreader.ReadToEnd()
            ' The gateway's reply is only written to the console and is not parsed. A refusal from
            ' the gateway therefore never reaches the user.
            Console.WriteLine(TermResponseFromServer)
            os_sreader.Close()
        Finally
            ' The Finally block closes the response stream and the response even if reading the
            ' body throws.
            dataStream.Close()
            TermResponse.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Invoke runs the lambda on the form's UI thread and blocks until it returns the text. This
    ''' lets worker threads read control text without touching the control themselves.
    ''' </summary>
    Private Function UiText(ByVal c As Control) As String
        Return CStr(Me.Invoke(New Func(Of String)(Function() c.Text)))
    End Function
    ''' <summary>
    ''' This uses the same rule as the cloud senders: 11 characters, leading "03", numeric. Any
    ''' other number sends nothing.
    ''' </summary>
    Private Sub Bw_SmsHttp_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles Bw_SmsHttp.DoWork
        Dim CellNumber As String = UiText(Txt_CellNumber)
        If Len(CellNumber) = 11 And Mid(CellNumber, 1, 2) = "03" And IsNumeric(CellNumber) Then
            HTTPrequest_Handler()
        End If
    End Sub
    ''' <summary>
    ''' Queues messages in the local sms table through Common.ExecuteQuery and handles only template
    ''' id 4. The customer name comes from Cmb_LetterHead.Text, and the controls are read directly
    ''' instead of through UiText.
    ''' </summary>
    Private Sub SmsGsm()
        Dim b_Customer As String
        Dim b_Invoice As String
        Dim b_Amount As String
        Dim b_Date As String
        If Len(Txt_CellNumber.Text) = 11 And Mid(Txt_CellNumber.Text, 1, 2) = "03" And IsNumeric(Txt_CellNumber.Text) Then
            Select Case SmsToSend_Id
                Case 4
                    b_Customer = Cmb_LetterHead.Text
                    b_Invoice = Txt_DisplayId.Text
                    b_Amount = Txt_TotalAfterSpecialDiscount.Text
                    b_Date = Dt_SaleTax.Text

                    Dim str_NumberSMS As String = ""
                    Dim ds_Sms As System.Data.DataSet
                    ds_Sms = Common.MyDataSet("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If ds_Sms.Tables(0).Rows.Count > 0 Then
                        str_NumberSMS = ds_Sms.Tables(0).Rows(0)("SmsString_Text")
                        str_NumberSMS = Replace(str_NumberSMS, "@@1", b_Customer)
                        str_NumberSMS = Replace(str_NumberSMS, "@@2", b_Invoice)
                        str_NumberSMS = Replace(str_NumberSMS, "@@3", b_Amount)
                        str_NumberSMS = Replace(str_NumberSMS, "@@4", b_Date)
                    End If

                    ' sms_id comes from Common.NextAvailableID. The message is escaped with
                    ' MySqlHelper.EscapeString before it is embedded between quotes.
                    Common.ExecuteQuery("insert into sms (sms_id,number,message)values (" & Common.NextAvailableID("sms", "sms_id", "") & ",'" & Txt_CellNumber.Text & "','" & MySqlHelper.EscapeString(str_NumberSMS) & "')")
            End Select
        End If
        ' This check is independent of the one above. When both numbers are valid, two rows are
        ' queued with the same text.
        If Len(Txt_CustomerCellNo.Text) = 11 And Mid(Txt_CustomerCellNo.Text, 1, 2) = "03" And IsNumeric(Txt_CustomerCellNo.Text) Then
            Select Case SmsToSend_Id
                Case 4
                    b_Customer = Cmb_LetterHead.Text
                    b_Invoice = Txt_DisplayId.Text
                    b_Amount = Txt_TotalAfterSpecialDiscount.Text
                    b_Date = Dt_SaleTax.Text

                    Dim str_NumberSMS As String = ""
                    Dim ds_Sms As System.Data.DataSet
                    ds_Sms = Common.MyDataSet("select * from sms_Strings where smsString_id=" & SmsToSend_Id, "sms_Strings")
                    If ds_Sms.Tables(0).Rows.Count > 0 Then
                        str_NumberSMS = ds_Sms.Tables(0).Rows(0)("SmsString_Text")
                        str_NumberSMS = Replace(str_NumberSMS, "@@1", b_Customer)
                        str_NumberSMS = Replace(str_NumberSMS, "@@2", b_Invoice)
                        str_NumberSMS = Replace(str_NumberSMS, "@@3", b_Amount)
                        str_NumberSMS = Replace(str_NumberSMS, "@@4", b_Date)
                    End If

                    Common.ExecuteQuery("insert into sms (sms_id,number,message)values (" & Common.NextAvailableID("sms", "sms_id", "") & ",'" & Txt_CustomerCellNo.Text & "','" & MySqlHelper.EscapeString(str_NumberSMS) & "')")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Formats with thousands separators and Decimals places. With Decimals = 2, 1234 gives
    ''' "1,234.00"; with Decimals = 0 it gives "1,234". Any error jumps to L0, which returns "0".
    ''' </summary>
    Private Function MyConvertToCurrency(DecimalFigure As Decimal) As String
        On Error GoTo L0
        Dim DUMMY_STR As String
        ' Builds Decimals copies of "0" for the fractional part of the pattern; 2 gives "00".
        DUMMY_STR = New String("0", Decimals)
        MyConvertToCurrency = Format(Decimal.Parse(Common.MyConvertToDecimal(DecimalFigure)), "###,###,###,###,##0" & IIf(Decimals > 0, "." & DUMMY_STR, ""))
        Exit Function
L0:
        Return 0
    End Function
    ''' <summary>
    ''' Computes the selected customer's ledger balance up to the invoice date and stores it in
    ''' Pbal, or Nothing when the procedure leaves no row.
    ''' </summary>
    Private Sub Bw_PartyBalance_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles Bw_PartyBalance.DoWork
        ' The worker opens its own connection, and Using closes it on every exit path. The
        ' procedure call and the read-back both use conn1.
        Using conn1 As New MySql.Data.MySqlClient.MySqlConnection(Common.myConnectionString)
        conn1.Open()
        Dim ds As System.Data.DataSet

        Dim command As New MySql.Data.MySqlClient.MySqlCommand(
"proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc", conn1)
        command.CommandType = CommandType.StoredProcedure
        Dim p_coa_id = command.Parameters.Add("v_coa_id", MySql.Data.MySqlClient.MySqlDbType.Int32)
        Dim p_dt_to = command.Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
        Dim p_User_Id = command.Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int32)
        Dim p_IsTempTable = command.Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int16)

        Dim ds2 As System.Data.DataSet
        ' The customer's ledger account comes from customers.customer_coaid. If no customer row
        ' exists, Rows(0) throws, and the exception reaches RunWorkerCompleted as e.Error.
        ds2 = Common.MyDataSet("select customer_coaid from customers where customer_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")

        p_coa_id.Value = ds2.Tables(0).Rows(0).Item(0)

        p_dt_to.Value = Common.MySqlDateTime(Dt_SaleTax.Value)
        p_User_Id.Value = Common.CurrentUser_Id
        ' 1 is passed for v_InsertIntoTempTable. The result is then read from
        ' tmp_acctrialclosingbalonly below.
        p_IsTempTable.Value = 1

        command.ExecuteNonQuery()

        ' Rows are filtered by both account and current user, so only this user's result for this
        ' account is picked up.
        ds = Common.MyDataSetWithConn("select * from tmp_acctrialclosingbalonly where coa_id=" & ds2.Tables(0).Rows(0).Item(0) & " and user_id=" & Common.CurrentUser_Id, "tmp_acctrialclosingbalonly", conn1)
        If ds.Tables(0).Rows.Count > 0 Then
            Pbal = ds.Tables(0).Rows(0)("balance")
        Else
            Pbal = Nothing
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after the worker finishes. On error Pbal is cleared, and the box shows
    ''' the formatted zero.
    ''' </summary>
    Private Sub Bw_PartyBalance_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Bw_PartyBalance.RunWorkerCompleted
        Txt_PreviousBal.Text = 0
        If e.Error IsNot Nothing Then Pbal = Nothing
        ' A Nothing Pbal converts to 0 for the Decimal parameter; with Decimals = 2 the box shows
        ' "0.00".
        Txt_PreviousBal.Text = MyConvertToCurrency(Pbal)
        ' The totals are recomputed only after the previous balance box holds the new value.
        Update_net()
        update_Net_2()
        ' Disabling the timer stops Tmr_BlinkObject_Tick from swapping the label's colours.
        Tmr_BlinkObject.Enabled = False
    End Sub
    ''' <summary>
    ''' Each tick swaps back and fore colours, so two ticks restore the original look.
    ''' </summary>
    Private Sub Tmr_BlinkObject_Tick(sender As System.Object, e As System.EventArgs) Handles Tmr_BlinkObject.Tick
        With Lbl_PreviousBal
            Dim color1 As System.Drawing.Color = .BackColor
            Dim color2 As System.Drawing.Color = .ForeColor
            .BackColor = color2
            .ForeColor = color1
        End With
    End Sub
    ''' <summary>
    ''' The first character of the method text picks the panel. "1" or "4" shows the gain ledger,
    ''' "2" the fixed ledger and "3" the job ledger. Any other character leaves the visibility
    ''' unchanged.
    ''' </summary>
    Private Sub Cmb_ContraEntryMethod_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Cmb_ContraEntryMethod.SelectedIndexChanged
        Select Case Mid(Cmb_ContraEntryMethod.Text, 1, 1)
            Case "1", "4"
                Tlp_FixedLedgerAccount.Visible = False
                Tlp_GainLedgerAccount.Visible = True
                Tlp_JobLedgerAccount.Visible = False
            Case "2"
                Tlp_FixedLedgerAccount.Visible = True
                Tlp_GainLedgerAccount.Visible = False
                Tlp_JobLedgerAccount.Visible = False
            Case "3"
                Tlp_FixedLedgerAccount.Visible = False
                Tlp_GainLedgerAccount.Visible = False
                Tlp_JobLedgerAccount.Visible = True
        End Select
        ' The update runs for every selection and stores that first character as
        ' ContraEntryType_Id for this voucher type, fiscal year and company.
        Common.ExecuteQuery("update vouchertype_trans set ContraEntryType_Id= " & Mid(Cmb_ContraEntryMethod.Text, 1, 1) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    ''' <summary>
    ''' Handles both selection and LostFocus, so ContraGainCoa_Id is written again each time the box
    ''' loses focus.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGainLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_ContraGainLedgerAccount.AfterSelectEvent, SlcMultiCombo_ContraGainLedgerAccount.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Common.ExecuteQuery("update vouchertype_trans set ContraGainCoa_Id= " & Common.MyConvertToDecimal(SlcMultiCombo_ContraGainLedgerAccount.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    ''' <summary>
    ''' Lists postable accounts whose name contains the typed text. Apostrophes are stripped, and
    ''' empty text becomes "%%", which matches every postable account.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGainLedgerAccount_Dropdown() Handles SlcMultiCombo_ContraGainLedgerAccount.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim adp As MySqlDataAdapter
        Dim ds As DataTable
        Dim sqlStr As String
        Dim cmd As MySqlCommand
        ' Unlike the contra account dropdown, there is no head_coaid filter, and the values are
        ' passed as parameters.
        sqlStr = "SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=@companyId and coa.fiscalyear_id=@fiscalYearId and coa_name like @coaName and ispostable=1 order by coa_name"
        cmd = New MySqlCommand(sqlStr, Common.conn)
        cmd.Parameters.AddWithValue("@companyId", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@coaName", "%" & Replace(SlcMultiCombo_ContraGainLedgerAccount.MyText, "'", "") & "%")
        ds = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(ds)
        SlcMultiCombo_ContraGainLedgerAccount.Table = ds
        SlcMultiCombo_ContraGainLedgerAccount.DisplayMember = "id"
        SlcMultiCombo_ContraGainLedgerAccount.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Writes the fixed ledger choice to ContraFixedCoa_Id on both selection and LostFocus. It does
    ''' nothing until company and fiscal year hold numbers.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFixedLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_ContraFixedLedgerAccount.AfterSelectEvent, SlcMultiCombo_ContraFixedLedgerAccount.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Common.ExecuteQuery("update vouchertype_trans set ContraFixedCoa_Id= " & Common.MyConvertToDecimal(SlcMultiCombo_ContraFixedLedgerAccount.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    ''' <summary>
    ''' Uses the same postable, name-contains query as the gain ledger dropdown, read through
    ''' Common.conn.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFixedLedgerAccount_Dropdown() Handles SlcMultiCombo_ContraFixedLedgerAccount.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim adp As MySqlDataAdapter
        Dim ds As DataTable
        Dim sqlStr As String
        Dim cmd As MySqlCommand
        sqlStr = "SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=@companyId and coa.fiscalyear_id=@fiscalYearId and coa_name like @coaName and ispostable=1 order by coa_name"
        cmd = New MySqlCommand(sqlStr, Common.conn)
        cmd.Parameters.AddWithValue("@companyId", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@coaName", "%" & Replace(SlcMultiCombo_ContraFixedLedgerAccount.MyText, "'", "") & "%")
        ds = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(ds)
        SlcMultiCombo_ContraFixedLedgerAccount.Table = ds
        SlcMultiCombo_ContraFixedLedgerAccount.DisplayMember = "id"
        SlcMultiCombo_ContraFixedLedgerAccount.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Writes the discount ledger choice to ContraDiscCoa_Id on both selection and LostFocus, once
    ''' company and fiscal year are numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraDiscountLedger_AfterSelectEvent() Handles SlcMultiCombo_ContraDiscountLedger.AfterSelectEvent, SlcMultiCombo_ContraDiscountLedger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Common.ExecuteQuery("update vouchertype_trans set ContraDiscCoa_Id= " & Common.MyConvertToDecimal(SlcMultiCombo_ContraDiscountLedger.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    ''' <summary>
    ''' Uses the same postable-account search as the other contra ledger dropdowns; only the target
    ''' combo differs.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraDiscountLedger_Dropdown() Handles SlcMultiCombo_ContraDiscountLedger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim adp As MySqlDataAdapter
        Dim ds As DataTable
        Dim sqlStr As String
        Dim cmd As MySqlCommand
        sqlStr = "SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=@companyId and coa.fiscalyear_id=@fiscalYearId and coa_name like @coaName and ispostable=1 order by coa_name"
        cmd = New MySqlCommand(sqlStr, Common.conn)
        cmd.Parameters.AddWithValue("@companyId", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@coaName", "%" & Replace(SlcMultiCombo_ContraDiscountLedger.MyText, "'", "") & "%")
        ds = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(ds)
        SlcMultiCombo_ContraDiscountLedger.Table = ds
        SlcMultiCombo_ContraDiscountLedger.DisplayMember = "id"
        SlcMultiCombo_ContraDiscountLedger.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Writes the transport ledger choice to ContraTransport_CoaId with the same voucher type,
    ''' fiscal year and company key as the other contra settings.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraTransportLedger_AfterSelectEvent() Handles SlcMultiCombo_ContraTransportLedger.AfterSelectEvent, SlcMultiCombo_ContraTransportLedger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Common.ExecuteQuery("update vouchertype_trans set ContraTransport_CoaId= " & Common.MyConvertToDecimal(SlcMultiCombo_ContraTransportLedger.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    ''' <summary>
    ''' Fills the transport ledger combo with postable accounts matching the typed text, shown with
    ''' Id and Name columns.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraTransportLedger_Dropdown() Handles SlcMultiCombo_ContraTransportLedger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim adp As MySqlDataAdapter
        Dim ds As DataTable
        Dim sqlStr As String
        Dim cmd As MySqlCommand
        sqlStr = "SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=@companyId and coa.fiscalyear_id=@fiscalYearId and coa_name like @coaName and ispostable=1 order by coa_name"
        cmd = New MySqlCommand(sqlStr, Common.conn)
        cmd.Parameters.AddWithValue("@companyId", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@coaName", "%" & Replace(SlcMultiCombo_ContraTransportLedger.MyText, "'", "") & "%")
        ds = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(ds)
        SlcMultiCombo_ContraTransportLedger.Table = ds
        SlcMultiCombo_ContraTransportLedger.DisplayMember = "id"
        SlcMultiCombo_ContraTransportLedger.ColumnsToDisplay = {"Id", "Name"}
    End Sub

End Class
