' Keeps a sale tax invoice form's party balance and contra-entry settings in step with the
' database. The selected customer's closing balance is computed on a background worker and stored
' in Pbal, and the completion handler, on the UI thread, formats that shared value into the
' balance box and stops the label blink. A contra method combo and several ledger pickers write
' their choice into vouchertype_trans, keyed by the form's Tag, fiscal year and company. Each
' picker has a Dropdown handler that lists matching postable accounts and a select or lost-focus
' handler that saves the chosen id.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports ThoughtWorks.QRCode.Codec
Imports Newtonsoft.Json.JsonConvert
Imports Newtonsoft.Json
Imports iGreen.Controls.uControls.uLabelX
Imports System.Net.WebRequestMethods
Imports System.Net.HttpWebRequest
Imports System.Net.HttpWebResponse
Imports System.Net.NetworkCredential
Imports System.Net.CredentialCache
Imports System.Net.Mime.DispositionTypeNames
Imports System.Net.Mime.MediaTypeNames
Imports System.Net.Cache.HttpRequestCacheLevel
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True while Lbl_PreviousBal has its fore and back colours exchanged; every tick flips it, so
    ''' after an odd number of ticks it is True and the completion handler needs one more tick to
    ''' put the colours back.
    ''' </summary>
    Private BlinkSwapped As Boolean = False

    ''' <summary>
    ''' Formats a figure with thousands separators and Decimals places, e.g. Decimals = 2 and
    ''' 1234567.5 give "1,234,567.50", while Decimals = 0 and 1234567.25 give "1,234,567".
    ''' </summary>
    Private Function MyConvertToCurrency(ByVal DecimalFigure As Decimal) As String
        On Error GoTo L0
        ' One zero per decimal place; the "." is added below only when Decimals is above zero, so
        ' Decimals = 0 gives a whole-number mask with no trailing point.
        Dim MyZero As String = StrDup((Decimals), "0")
        Dim DecimalZero As String
        DecimalZero = IIf(Decimals > 0, "." & MyZero, "")
        ' The value goes through MyConvertToDecimal and Decimal.Parse before formatting; the
        ' closing "0" in the mask makes zero show as "0" or "0.00" instead of an empty string.
        MyConvertToCurrency = Strings.Format(Decimal.Parse(MyConvertToDecimal(DecimalFigure)), "###,###,###,###,##0" & DecimalZero)
        Exit Function
' Any failure while parsing or formatting returns "0" instead of raising, so callers always get a
' string.
L0:     MyConvertToCurrency = 0
    End Function
    ''' <summary>
    ''' Runs on a worker thread with its own connection in a Using block, so it does not touch the
    ''' form's shared conn, and the connection is closed even when a step throws.
    ''' </summary>
    Private Sub Bw_PartyBalance_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Bw_PartyBalance.DoWork
        Using MyConn3 As New MySqlConnection(myConnectionString)
        MyConn3.Open()
        ' The procedure is told to insert into a table (v_InsertIntoTempTable = 1), and the
        ' balance is read back from tmp_acctrialclosingbalonly below, so this call must finish
        ' before that read.
        Dim MyCmd1 As New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc", MyConn3)
        MyCmd1.CommandType = CommandType.StoredProcedure
        Dim param10 = MyCmd1.Parameters.Add("v_coa_id", MySqlDbType.Int32)
        Dim param20 = MyCmd1.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim param21 = MyCmd1.Parameters.Add("v_UserId", MySqlDbType.Int32)
        Dim param22 = MyCmd1.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        ' Maps the customer to its chart-of-accounts id; with no matching customer row, Rows(0)
        ' throws, the worker ends with e.Error set, and the completion handler turns that into a
        ' zero balance.
        Dim Ds3 As DataSet = Common.MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
        param10.Value = Ds3.Tables(0).Rows(0).Item(0)
        param20.Value = Common.MySqlDateTime(Dt_SaleTax.Value)
        param21.Value = CurrentUser_Id
        param22.Value = 1
        MyCmd1.ExecuteNonQuery()
        ' Runs on MyConn3, the connection that ran the procedure, and filters by both coa_id and
        ' user_id so only this user's row for this account is read.
        Dim Ds As DataSet = Common.MyDataSetWithConn("select * from tmp_acctrialclosingbalonly where coa_id=" & Ds3.Tables(0).Rows(0).Item(0) & " and user_id=" & CurrentUser_Id, "tmp_acctrialclosingbalonly", MyConn3)
        ' An account with no row in the table is shown as a zero balance, not treated as an error.
        If Ds.Tables(0).Rows.Count > 0 Then
            Pbal = Ds.Tables(0).Rows(0).Item("balance")
        Else
            Pbal = 0
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once DoWork ends, normally or by exception, so the text box and timer
    ''' can be set here directly.
    ''' </summary>
    Private Sub Bw_PartyBalance_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Bw_PartyBalance.RunWorkerCompleted
        ' A failed lookup shows 0 rather than whatever Pbal held before.
        If e.Error IsNot Nothing Then Pbal = 0
        Txt_PreviousBal.Text = 0
        Txt_PreviousBal.Text = MyConvertToCurrency(Pbal)
        ' Both net updates run only after the balance text has been rewritten.
        Update_net()
        update_Net_2()
        ' Stopping the timer can leave the colours swapped; one extra tick while BlinkSwapped is
        ' True restores the label's original colours.
        Tmr_BlinkObject.Enabled = False
        If BlinkSwapped Then Tmr_BlinkObject_Tick(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each tick exchanges the label's fore and back colours, which makes it blink while the timer
    ''' runs.
    ''' </summary>
    Private Sub Tmr_BlinkObject_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_BlinkObject.Tick
        With Lbl_PreviousBal
            Dim c As Color = .BackColor
            Dim c1 As Color = .ForeColor
            .BackColor = c1
            .ForeColor = c
            BlinkSwapped = Not BlinkSwapped
        End With
    End Sub

    ''' <summary>
    ''' The first character of the combo text picks the method: "1" shows the gain ledger panel, "2"
    ''' the fixed ledger panel, "3" the job ledger panel; any other start leaves the panels as they
    ''' were.
    ''' </summary>
    Private Sub Cmb_ContraEntryMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ContraEntryMethod.SelectedIndexChanged
        Select Case Mid(Cmb_ContraEntryMethod.Text, 1, 1)
            Case "1"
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

        ' Saves that first character as ContraEntryType_Id for the row matching this form's
        ' voucher type (Me.Tag), fiscal year and company, using the shared conn; it runs on every
        ' index change, whatever the text starts with.
        Dim MyCmd As New MySqlCommand("update vouchertype_trans set ContraEntryType_Id= @ContraEntryType_Id where vouchertype_id=@VoucherType_Id" & _
                                      " and FiscalYear_Id=@FiscalYear_Id" & _
                                      " and Company_Id=@Company_Id", conn)
        MyCmd.Parameters.AddWithValue("@ContraEntryType_Id", Mid(Cmb_ContraEntryMethod.Text, 1, 1))
        MyCmd.Parameters.AddWithValue("@VoucherType_Id", Me.Tag)
        MyCmd.Parameters.AddWithValue("@FiscalYear_Id", Cmb_FiscalYear.SelectedValue)
        MyCmd.Parameters.AddWithValue("@Company_Id", Cmb_Company.SelectedValue)
        MyCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Both selecting an account and leaving the picker save it; nothing is written until company,
    ''' fiscal year, picked id and Me.Tag are all numeric, so a half-set form never updates
    ''' vouchertype_trans.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGainLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_ContraGainLedgerAccount.AfterSelectEvent, SlcMultiCombo_ContraGainLedgerAccount.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not IsNumeric(SlcMultiCombo_ContraGainLedgerAccount.MyId) Or Not IsNumeric(Me.Tag) Then Exit Sub
        ' Writes the chosen id into ContraGainCoa_Id for the one voucher type, fiscal year and
        ' company row.
        ExecuteQuery("update vouchertype_trans set ContraGainCoa_Id= " & SlcMultiCombo_ContraGainLedgerAccount.MyId & " where vouchertype_id=" & Me.Tag & _
                     " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & _
                     " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ''' <summary>
    ''' Fills the gain picker from postable accounts of the chosen company and fiscal year, sorted
    ''' by name; it does nothing until both are numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGainLedgerAccount_Dropdown() Handles SlcMultiCombo_ContraGainLedgerAccount.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim sSql As String
        Dim MyCmd As MySqlCommand

        sSql = "SELECT coa_id as 'Id', coa_name as Name" & _
               " FROM coa" & _
               " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & _
               " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
               " and coa_name like @CoaName and ispostable=1 order by coa_name"

        MyCmd = New MySqlCommand(sSql, conn)
        ' The typed text is wrapped in % so the match is by substring, e.g. "cash" matches "Petty
        ' Cash Account"; single quotes are stripped first, so "o'brien" is searched as "obrien".
        MyCmd.Parameters.AddWithValue("@CoaName", "%" & Replace((SlcMultiCombo_ContraGainLedgerAccount.MyText), "'", "") & "%")
        Dim DT As New DataTable
        Dim MyAdap As New MySqlDataAdapter
        MyAdap.SelectCommand = MyCmd
        MyAdap.Fill(DT)
        ' The picker gets a new table on every drop-down, so the list always reflects the current
        ' typed text, company and year.
        SlcMultiCombo_ContraGainLedgerAccount.Table = DT
        SlcMultiCombo_ContraGainLedgerAccount.DisplayMember = "id"
        SlcMultiCombo_ContraGainLedgerAccount.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Same rule as the gain picker, but the id is stored in ContraFixedCoa_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFixedLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_ContraFixedLedgerAccount.AfterSelectEvent, SlcMultiCombo_ContraFixedLedgerAccount.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not IsNumeric(SlcMultiCombo_ContraFixedLedgerAccount.MyId) Or Not IsNumeric(Me.Tag) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraFixedCoa_Id= " & SlcMultiCombo_ContraFixedLedgerAccount.MyId & " where vouchertype_id=" & Me.Tag & _
                     " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & _
                     " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ''' <summary>
    ''' Lists postable accounts for the fixed ledger picker, filtered by company, fiscal year and
    ''' the typed text as a substring.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFixedLedgerAccount_Dropdown() Handles SlcMultiCombo_ContraFixedLedgerAccount.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim sSql As String
        Dim MyCmd As MySqlCommand

        sSql = "SELECT coa_id as 'Id', coa_name as Name" & _
               " FROM coa" & _
               " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & _
               " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
               " and coa_name like @CoaName and ispostable=1 order by coa_name"

        MyCmd = New MySqlCommand(sSql, conn)
        MyCmd.Parameters.AddWithValue("@CoaName", "%" & Replace((SlcMultiCombo_ContraFixedLedgerAccount.MyText), "'", "") & "%")
        Dim DT As New DataTable
        Dim MyAdap As New MySqlDataAdapter
        MyAdap.SelectCommand = MyCmd
        MyAdap.Fill(DT)
        SlcMultiCombo_ContraFixedLedgerAccount.Table = DT
        SlcMultiCombo_ContraFixedLedgerAccount.DisplayMember = "id"
        SlcMultiCombo_ContraFixedLedgerAccount.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Saves the discount ledger choice into ContraDiscCoa_Id once company, year, picked id and
    ''' Me.Tag are all numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraDiscountLedger_AfterSelectEvent() Handles SlcMultiCombo_ContraDiscountLedger.AfterSelectEvent, SlcMultiCombo_ContraDiscountLedger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not IsNumeric(SlcMultiCombo_ContraDiscountLedger.MyId) Or Not IsNumeric(Me.Tag) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraDiscCoa_Id= " & SlcMultiCombo_ContraDiscountLedger.MyId & " where vouchertype_id=" & Me.Tag & _
                     " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & _
                     " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ''' <summary>
    ''' Lists postable accounts for the discount ledger picker, using the same company, year and
    ''' substring filter as the other pickers.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraDiscountLedger_Dropdown() Handles SlcMultiCombo_ContraDiscountLedger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim sSql As String
        Dim MyCmd As MySqlCommand

        sSql = "SELECT coa_id as 'Id', coa_name as Name" & _
               " FROM coa" & _
               " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & _
               " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
               " and coa_name like @CoaName and ispostable=1 order by coa_name"

        MyCmd = New MySqlCommand(sSql, conn)
        MyCmd.Parameters.AddWithValue("@CoaName", "%" & Replace((SlcMultiCombo_ContraDiscountLedger.MyText), "'", "") & "%")
        Dim DT As New DataTable
        Dim MyAdap As New MySqlDataAdapter
        MyAdap.SelectCommand = MyCmd
        MyAdap.Fill(DT)
        SlcMultiCombo_ContraDiscountLedger.Table = DT
        SlcMultiCombo_ContraDiscountLedger.DisplayMember = "id"
        SlcMultiCombo_ContraDiscountLedger.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Saves the transport ledger choice into ContraTransport_CoaId under the same numeric checks
    ''' as the other pickers.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraTransportLedger_AfterSelectEvent() Handles SlcMultiCombo_ContraTransportLedger.AfterSelectEvent, SlcMultiCombo_ContraTransportLedger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not IsNumeric(SlcMultiCombo_ContraTransportLedger.MyId) Or Not IsNumeric(Me.Tag) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraTransport_CoaId= " & SlcMultiCombo_ContraTransportLedger.MyId & " where vouchertype_id=" & Me.Tag & _
                     " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & _
                     " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ''' <summary>
    ''' Lists postable accounts for the transport ledger picker, filtered by company, fiscal year
    ''' and typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraTransportLedger_Dropdown() Handles SlcMultiCombo_ContraTransportLedger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim sSql As String
        Dim MyCmd As MySqlCommand

        sSql = "SELECT coa_id as 'Id', coa_name as Name" & _
               " FROM coa" & _
               " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & _
               " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
               " and coa_name like @CoaName and ispostable=1 order by coa_name"

        MyCmd = New MySqlCommand(sSql, conn)
        MyCmd.Parameters.AddWithValue("@CoaName", "%" & Replace((SlcMultiCombo_ContraTransportLedger.MyText), "'", "") & "%")
        Dim DT As New DataTable
        Dim MyAdap As New MySqlDataAdapter
        MyAdap.SelectCommand = MyCmd
        MyAdap.Fill(DT)
        SlcMultiCombo_ContraTransportLedger.Table = DT
        SlcMultiCombo_ContraTransportLedger.DisplayMember = "id"
        SlcMultiCombo_ContraTransportLedger.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Saves the freight ledger choice into ContraFreightCoa_Id under the same numeric checks.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFreightLedger_AfterSelectEvent() Handles SlcMultiCombo_ContraFreightLedger.AfterSelectEvent, SlcMultiCombo_ContraFreightLedger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not IsNumeric(SlcMultiCombo_ContraFreightLedger.MyId) Or Not IsNumeric(Me.Tag) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraFreightCoa_Id= " & SlcMultiCombo_ContraFreightLedger.MyId & " where vouchertype_id=" & Me.Tag & _
                     " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & _
                     " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ''' <summary>
    ''' Lists postable accounts for the freight ledger picker, filtered by company, fiscal year and
    ''' typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFreightLedger_Dropdown() Handles SlcMultiCombo_ContraFreightLedger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim sSql As String
        Dim MyCmd As MySqlCommand

        sSql = "SELECT coa_id as 'Id', coa_name as Name" & _
               " FROM coa" & _
               " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & _
               " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
               " and coa_name like @CoaName and ispostable=1 order by coa_name"

        MyCmd = New MySqlCommand(sSql, conn)
        MyCmd.Parameters.AddWithValue("@CoaName", "%" & Replace((SlcMultiCombo_ContraFreightLedger.MyText), "'", "") & "%")
        Dim DT As New DataTable
        Dim MyAdap As New MySqlDataAdapter
        MyAdap.SelectCommand = MyCmd
        MyAdap.Fill(DT)
        SlcMultiCombo_ContraFreightLedger.Table = DT
        SlcMultiCombo_ContraFreightLedger.DisplayMember = "id"
        SlcMultiCombo_ContraFreightLedger.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Saves the first GST ledger choice into ContraGst1Coa_Id under the same numeric checks.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGst01Ledger_AfterSelectEvent() Handles SlcMultiCombo_ContraGst01Ledger.AfterSelectEvent, SlcMultiCombo_ContraGst01Ledger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not IsNumeric(SlcMultiCombo_ContraGst01Ledger.MyId) Or Not IsNumeric(Me.Tag) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraGst1Coa_Id= " & SlcMultiCombo_ContraGst01Ledger.MyId & " where vouchertype_id=" & Me.Tag & _
                     " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & _
                     " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ''' <summary>
    ''' Lists postable accounts for the first GST ledger picker, filtered by company, fiscal year
    ''' and typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGst01Ledger_Dropdown() Handles SlcMultiCombo_ContraGst01Ledger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim sSql As String
        Dim MyCmd As MySqlCommand

        sSql = "SELECT coa_id as 'Id', coa_name as Name" & _
               " FROM coa" & _
               " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & _
               " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
               " and coa_name like @CoaName and ispostable=1 order by coa_name"


        MyCmd = New MySqlCommand(sSql, conn)
        MyCmd.Parameters.AddWithValue("@CoaName", "%" & Replace((SlcMultiCombo_ContraGst01Ledger.MyText), "'", "") & "%")
        Dim DT As New DataTable
        Dim MyAdap As New MySqlDataAdapter
        MyAdap.SelectCommand = MyCmd
        MyAdap.Fill(DT)
        SlcMultiCombo_ContraGst01Ledger.Table = DT
        SlcMultiCombo_ContraGst01Ledger.DisplayMember = "id"
        SlcMultiCombo_ContraGst01Ledger.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Saves the second GST ledger choice into ContraGst2Coa_Id; like the other pickers, it writes
    ''' nothing until company, year, picked id and Me.Tag are all numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGst02Ledger_AfterSelectEvent() Handles SlcMultiCombo_ContraGst02Ledger.AfterSelectEvent, SlcMultiCombo_ContraGst02Ledger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not IsNumeric(SlcMultiCombo_ContraGst02Ledger.MyId) Or Not IsNumeric(Me.Tag) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraGst2Coa_Id= " & SlcMultiCombo_ContraGst02Ledger.MyId & " where vouchertype_id=" & Me.Tag & _
                     " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & _
                     " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

End Class
