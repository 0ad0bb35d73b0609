' Handles the charge and invoice actions of the shipment collection form. It pulls courier
' shipping charges from a web service into the couriershipments table, opens a receipt slip link,
' fills the cheque-number dropdown and keeps the charge differences up to date. It also assigns
' invoice numbers to grid rows ticked in the Selected column and prints invoices for them. Each of
' the three button handlers first looks up the current user's right for the voucher type held in
' Me.Tag and stops with a message when no row comes back. The invoice and print actions build the
' same comma-separated id list from the grid and hand it to SQL or to a report selection formula.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls the courier's getShippingCharges endpoint, with the credentials and consignment
    ''' numbers passed in the query string, and reads only the first element of the JSON "data"
    ''' array. It returns False without touching the database when that element has an empty
    ''' invoice_cheque_no. Otherwise it copies the charge fields onto the couriershipments row given
    ''' by courierShipment_id and returns True.
    ''' </summary>
    Private Function Request_Leopard_ShippingCharges(ByVal api_key As String, ByVal api_password As String, ByVal cn_numbers As String, ByVal courierShipment_id As Long) As Boolean

        Dim Url As String = My.Settings.CourierServiceHttp_Url & "getShippingCharges/format/json/?" & "api_key=" & api_key & "&api_password=" & api_password & "&cn_numbers=" & cn_numbers
        Dim oWebClient As New System.Net.WebClient()
        ' DownloadString throws a WebException when the request fails, and nothing here catches
        ' it, so the exception reaches the caller.
        Dim sResponse As String = oWebClient.DownloadString(Url)
        oWebClient.Dispose()

        Dim IsDone As Object = New System.Web.Script.Serialization.JavaScriptSerializer().Deserialize(Of Object)(sResponse)
        ' The result is late-bound dictionaries and arrays, so an empty "data" array raises an
        ' index error here instead of returning False.
        If IsDone("data")(0)("invoice_cheque_no") = "" Then
            Return False
        End If
        Dim row As Object = IsDone("data")(0)
        Dim cmd As New MySqlCommand("update couriershipments set  receipt_invoice_cheque_no    = @invoice_cheque_no" & _
                    ",receipt_invoice_cheque_date  = @invoice_cheque_date" & _
                    ",billing_method               = @billing_method" & _
                    ",weight_charged               = @weight_charged" & _
                    ",shipment_charges             = @shipment_charges" & _
                    ",cash_handling_charges        = @cash_handling_charges" & _
                    ",return_charges               = @return_charges" & _
                    ",insurance_charges            = @insurance_charges" & _
                    ",fuel_surcharge_percentage    = @fuel_surcharge_percentage" & _
                    ",fuel_surcharge_amount        = @fuel_surcharge_amount" & _
                    ",gst                          = @gst" & _
                    ",gst_amount                   = @gst_amount" & _
                    ",net_charges                  = @net_charges" & _
                    ",gross_charges                = @gross_charges" & _
                    " where courierShipment_id     = (@courierShipment_id)", conn)
        ' Appending "" turns a Nothing value into an empty string, so the text columns always
        ' receive a string.
        cmd.Parameters.AddWithValue("@invoice_cheque_no", CStr(row("invoice_cheque_no")) & "")
        ' Any value that IsDate cannot parse is stored as 1901-01-01, so the date column always
        ' receives a date.
        cmd.Parameters.AddWithValue("@invoice_cheque_date", IIf(IsDate(row("invoice_cheque_date")), CStr(row("invoice_cheque_date")), "1901-01-01"))
        cmd.Parameters.AddWithValue("@billing_method", CStr(row("billing_method")) & "")
        cmd.Parameters.AddWithValue("@weight_charged", row("weight_charged"))
        cmd.Parameters.AddWithValue("@shipment_charges", row("shipment_charges"))
        cmd.Parameters.AddWithValue("@cash_handling_charges", row("cash_handling_charges"))
        cmd.Parameters.AddWithValue("@return_charges", row("return_charges"))
        cmd.Parameters.AddWithValue("@insurance_charges", row("insurance_charges"))
        cmd.Parameters.AddWithValue("@fuel_surcharge_percentage", row("fuel_surcharge_percentage"))
        cmd.Parameters.AddWithValue("@fuel_surcharge_amount", row("fuel_surcharge_amount"))
        cmd.Parameters.AddWithValue("@gst", row("gst"))
        cmd.Parameters.AddWithValue("@gst_amount", row("gst_amount"))
        cmd.Parameters.AddWithValue("@net_charges", row("net_charges"))
        cmd.Parameters.AddWithValue("@gross_charges", row("gross_charges"))
        cmd.Parameters.AddWithValue("@courierShipment_id", courierShipment_id)
        ' Opens conn only when it was closed and closes it again only in that case, so a caller
        ' that already holds it open keeps it open. The Finally block still closes it when
        ' ExecuteNonQuery throws.
        Dim wasClosed As Boolean = (conn.State <> ConnectionState.Open)
        If wasClosed Then conn.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            If wasClosed Then conn.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Requires the Open right. The button's Tag carries the slip link, and Process.Start hands it
    ''' to the shell's default handler.
    ''' </summary>
    Private Sub Cmd_receipt_slip_link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_receipt_slip_link.Click

        Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        If rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' An empty Tag or "0" means no slip is linked, and nothing is launched.
        If Cmd_receipt_slip_link.Tag <> "" And Cmd_receipt_slip_link.Tag <> "0" Then
            Call System.Diagnostics.Process.Start(Cmd_receipt_slip_link.Tag)
        End If

    End Sub

    ''' <summary>
    ''' Fills the dropdown with one row per cheque number for the chosen voucher type, fiscal year
    ''' and company. Id holds the cheque date, which is also the displayed value, and Detail holds
    ''' the number. Nothing loads until both combos hold numeric values.
    ''' </summary>
    Private Sub SlcMultiCombo_ChqNo_Dropdown() Handles SlcMultiCombo_ChqNo.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("select receipt_invoice_cheque_date Id" & _
                                    ", receipt_invoice_cheque_no Detail" & _
                                    " FROM couriershipments where vouchertype_id=" & Me.Tag & " and fiscalYear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & _
                                    IIf(SlcMultiCombo_ChqNo.MyText = "", "", " and receipt_invoice_cheque_no = @chqno") & _
                                    " group by receipt_invoice_cheque_no" & _
                                    " order by receipt_invoice_cheque_date desc", conn)
        ' Typed text narrows the list to that exact cheque number. Single quotes are stripped
        ' before the text is bound as a parameter.
        If SlcMultiCombo_ChqNo.MyText <> "" Then
            cmd.Parameters.AddWithValue("@chqno", Replace(SlcMultiCombo_ChqNo.MyText, "'", ""))
        End If
        Dim dt As New DataTable
        Dim adapter As New MySqlDataAdapter
        adapter.SelectCommand = cmd
        adapter.Fill(dt)
        SlcMultiCombo_ChqNo.Table = dt
        SlcMultiCombo_ChqNo.DisplayMember = "Id"
        SlcMultiCombo_ChqNo.ColumnsToDisplay = New String() {"Id", "Detail"}

    End Sub

    ''' <summary>
    ''' Shared by all four charged boxes. Each difference is the expected charge minus the charged
    ''' amount; for example, 500 expected and 450 charged gives 50.00.
    ''' </summary>
    Private Sub Txt_CourierCharges01_Charged_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_CourierCharges01_Charged.TextChanged, Txt_CourierCharges02_Charged.TextChanged, Txt_CourierCharges03_Charged.TextChanged, Txt_CourierCharges04_Charged.TextChanged
        Txt_CourierCharges01_Diff.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_CourierCharges01.Text) - MyConvertToDecimal(Txt_CourierCharges01_Charged.Text), 2)
        Txt_CourierCharges02_Diff.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_CourierCharges02.Text) - MyConvertToDecimal(Txt_CourierCharges02_Charged.Text), 2)
        Txt_CourierCharges03_Diff.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_CourierCharges03.Text) - MyConvertToDecimal(Txt_CourierCharges03_Charged.Text), 2)
        Txt_CourierCharges04_Diff.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_CourierCharges04.Text) - MyConvertToDecimal(Txt_CourierCharges04_Charged.Text), 2)
        ' The total re-reads the four difference boxes just written, so it must stay after them.
        Txt_CourierChargesTotal_Diff.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_CourierCharges01_Diff.Text) + MyConvertToDecimal(Txt_CourierCharges02_Diff.Text) + MyConvertToDecimal(Txt_CourierCharges03_Diff.Text) + MyConvertToDecimal(Txt_CourierCharges04_Diff.Text), 2)
    End Sub

    ''' <summary>
    ''' Requires the Edit right. It gives each shipper among the selected rows its own invoice
    ''' number and today's date.
    ''' </summary>
    Private Sub Tb_ActionMakeInvoiceSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionMakeInvoiceSelected.Click
        Dim strVal As String
        Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        strVal = ""
        ' Joins the courierShipment_id of every ticked row with commas, for example "5,7,9".
        For i As Integer = 0 To Grd_Results.RowCount - 1
            If CBool(Grd_Results.Rows(i).Cells("Selected").Value) = True Then
                strVal = IIf(strVal = "", Grd_Results.Rows(i).Cells("courierShipment_id").Value, strVal & "," & Grd_Results.Rows(i).Cells("courierShipment_id").Value)
            End If
        Next
        If strVal.Length > 0 Then
            ' Works one distinct shipper at a time. If rows 5 and 9 belong to shipper A and row 7
            ' to shipper B, A's rows share one invoice number and B's row gets the next one.
            Dim mDataSet As DataSet = MyDataSet("select distinct shipper_id from couriershipments where courierShipment_id in (" & strVal & ")", "couriershipments")
            Dim newInvoice_No As Long = 0
            For i As Integer = 0 To mDataSet.Tables(0).Rows.Count - 1
                ' The invoice number is looked up again for each shipper, after the previous
                ' shipper's update has run. It is scoped to the voucher type, company and fiscal
                ' year.
                newInvoice_No = NextAvailableID("couriershipments", "Invoice_No", " where vouchertype_id=" & Me.Tag & " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
                ' The invoice_no=0 condition leaves rows that are already invoiced with their
                ' existing number and date.
                ExecuteQuery("update couriershipments set invoice_no=" & newInvoice_No & ",invoice_date=CURDATE() where invoice_no=0 and shipper_id=" & mDataSet.Tables(0).Rows(i)("shipper_id") & " and courierShipment_id in (" & strVal & ")")
            Next

            ' Shown whenever at least one row was ticked, even if every ticked row already had an
            ' invoice and nothing changed.
            MessageBox.Show("Done", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Requires the Print right, logs the print, and opens the invoice report for the ticked rows
    ''' in the shared preview form.
    ''' </summary>
    Private Sub Tb_ActionPrintInvoiceSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionPrintInvoiceSelected.Click
        Dim strVal As String
        Dim rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Log(Me.Tag, "PRINT RESULTS", Txt_DisplayId.Text)
        strVal = ""
        For i As Integer = 0 To Grd_Results.RowCount - 1
            If CBool(Grd_Results.Rows(i).Cells("Selected").Value) = True Then
                strVal = IIf(strVal = "", Grd_Results.Rows(i).Cells("courierShipment_id").Value, strVal & "," & Grd_Results.Rows(i).Cells("courierShipment_id").Value)
            End If
        Next
        If strVal.Length > 0 Then
            ' Crystal selection syntax; ids "5,7,9" become {couriershipments.courierShipment_id}
            ' in [5,7,9].
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{couriershipments.courierShipment_id} in [" & strVal & "]"
            Dim mDataReport As Object = Nothing
            ' Only PrintType_Id 1 picks a report. Any other value leaves mDataReport as Nothing,
            ' and the viewer is given no report.
            Select Case PrintType_Id
                Case 1 'Default
                    Dim rptDoc As New Dsr_ShipmentInvoices
                    mDataReport = rptDoc
                    ' Clearing rptDoc only drops the local variable, because mDataReport still
                    ' refers to the report.
                    rptDoc = Nothing
            End Select
            Frm_PrintPreview.rpt_Viewer.ReportSource = mDataReport
            Frm_PrintPreview.MdiParent = mdiMain
            Frm_PrintPreview.Show()
        End If
    End Sub

End Class
