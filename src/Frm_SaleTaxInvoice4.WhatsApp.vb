' Adds four actions to the sale tax invoice form: look up a customer by cell number, relink detail
' rows to job vouchers, send invoices through the WA_api helpers, and open the knock-off panel.
' Queries run on the shared conn MySQL connection, filtered by the company and fiscal year chosen
' in Cmb_Company and Cmb_FiscalYear. Both sending handlers first check the rights table for Print
' access on the voucher type in Me.Tag and stop when no row comes back. The PDF path exports,
' uploads and sends one report per selected result row. The text path builds one message from what
' the form currently shows.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json.Linq
Imports HtmlAgilityPack
Imports System.Web
Imports Newtonsoft.Json
Imports System.Collections.Concurrent
Imports System.Net.Http
Imports System.Threading
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds a customer whose stored cell number exactly matches Txt_PartyCellSearch and loads the
    ''' first match into the party fields. The search is limited to the current fiscal year, the
    ''' current company and the voucher types in Party_VoucherTypeId. When LetterHead_Id is nonzero,
    ''' the search is also limited to that letterhead; at zero, no letterhead filter is appended.
    ''' </summary>
    Private Sub get_cust_by_CellNumber()
        Dim str As String

        str = "SELECT customers.Customer_Folio, customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " &
            "FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id " &
                    "WHERE customers.fiscalyear_id = @fiscalyearid AND customers.companies_id = @companyid and (customers.customer_cellno=@cellno ) and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) & ""
        Dim cmd As New MySqlCommand(str, conn)
        cmd.Parameters.AddWithValue("@fiscalyearid", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companyid", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@cellno", Txt_PartyCellSearch.Text)
        Dim da As New MySqlDataAdapter(cmd)
        Dim ds As New DataSet
        ' Fill opens and closes conn itself when it is closed, so this lookup needs no explicit
        ' Open.
        da.Fill(ds, "customers")

        ' Only row 0 is used, so if several customers share the number, the first one returned by
        ' the query wins.
        If ds.Tables(0).Rows.Count > 0 Then
            Txt_PartyFolio.Text = ds.Tables(0).Rows(0).Item("Customer_Folio")
            SlcMultiCombo_Customer.MyId = ds.Tables(0).Rows(0).Item("id")
            SlcMultiCombo_Customer.MyText = ds.Tables(0).Rows(0).Item("name")
            Txt_CustomerCellNo.Text = ds.Tables(0).Rows(0).Item("Contact")
            Txt_CustomerDetail.Text = ds.Tables(0).Rows(0).Item("Address")
            ' Cust Type comes through a LEFT OUTER JOIN and is NULL for customers with no type, so
            ' it is mapped to an empty string.
            txt_CustType.Text = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("Cust Type")) = True, "", ds.Tables(0).Rows(0).Item("Cust Type"))
            Cmb_LetterHead.SelectedValue = ds.Tables(0).Rows(0).Item("Hid")

            ' GetPositionFromControl gives row -1 when the control is not in the layout; the >= 0
            ' test keeps RowStyles from being indexed with -1. An empty address collapses its row
            ' to height 0, and any text restores it to 26.
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then
                Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 0
            End If
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then
                Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 26
            End If


            ' Same collapse-or-show rule as the address row, applied to the cell number row.
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then
                Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 0
            End If
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then
                Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 26
            End If

        Else

            ' With no match, the party fields are cleared and the letterhead is deselected so no
            ' details from an earlier lookup remain.
            SlcMultiCombo_Customer.MyId = ""
            SlcMultiCombo_Customer.MyText = ""
            Txt_CustomerCellNo.Text = ""
            Txt_CustomerDetail.Text = ""
            txt_CustType.Text = ""
            Cmb_LetterHead.SelectedIndex = -1

        End If

    End Sub


    ''' <summary>
    ''' For each grid row, looks up a sale tax voucher whose ref_no equals Txt_Ref, using that row's
    ''' Against_VoucherTypeId. It then writes the found detail id into Job_SaleTaxdId and the found
    ''' master id into Against_mId of the detail row identified by the row's Trans # cell.
    ''' </summary>
    Private Sub Tb_RepairBrokenJobLink_Click(sender As System.Object, e As System.EventArgs) Handles Tb_RepairBrokenJobLink.Click
        Dim ds1 As DataSet
        For I As Integer = 0 To Grd_SaleTax.RowCount - 1 - 0
            Dim cmdFind As New MySqlCommand("select saletax_d.saletaxm_id,saletax_d.saletaxd_id from saletax_d inner join saletax_m on saletax_d.saletaxm_id = saletax_m.saletaxm_id where saletax_m.VoucherType_Id=@vouchertypeid and saletax_m.companies_id=@companyid and saletax_m.fiscalyear_id=@fiscalyearid and saletax_m.ref_no=@refno", conn)
            cmdFind.Parameters.AddWithValue("@vouchertypeid", Grd_SaleTax.Rows(I).Cells("Against_VoucherTypeId").Value)
            cmdFind.Parameters.AddWithValue("@companyid", Cmb_Company.SelectedValue)
            cmdFind.Parameters.AddWithValue("@fiscalyearid", Cmb_FiscalYear.SelectedValue)
            cmdFind.Parameters.AddWithValue("@refno", Txt_Ref.Text)
            ds1 = New DataSet
            Dim daFind As New MySqlDataAdapter(cmdFind)
            daFind.Fill(ds1, "saletax_m")
            ' Only the first returned detail row is used, even if the matched voucher has several
            ' lines. Item(0) is saletaxm_id and Item(1) is saletaxd_id, following the SELECT
            ' column order.
            If ds1.Tables(0).Rows.Count > 0 Then
                Dim cmdUpdate As New MySqlCommand("update saletax_d set Job_SaleTaxdId=@jobsaletaxdid,Against_mId=@againstmid  where saletaxd_id=@saletaxdid", conn)
                cmdUpdate.Parameters.AddWithValue("@jobsaletaxdid", ds1.Tables(0).Rows(0).Item(1))
                cmdUpdate.Parameters.AddWithValue("@againstmid", ds1.Tables(0).Rows(0).Item(0))
                cmdUpdate.Parameters.AddWithValue("@saletaxdid", Grd_SaleTax.Rows(I).Cells("Trans #").Value)
                ' Opens the connection only when it is closed and closes only what it opened here,
                ' so a connection already opened by a caller stays open.
                Dim openedHere As Boolean = (conn.State = ConnectionState.Closed)
                If openedHere Then conn.Open()
                Try
                    cmdUpdate.ExecuteNonQuery()
                Finally
                    If openedHere Then conn.Close()
                End Try
                ' A message box appears for each updated row, so the loop waits for the user after
                ' every fix.
                MsgBox("Done " & Grd_SaleTax.Rows(I).Cells("Trans #").Value)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Sends a PDF of every selected row in Grd_Results to the invoice's cell number. Only
    ''' PrintType_Id 206 is handled; any other value gets past the rights check but sends nothing
    ''' and shows no message.
    ''' </summary>
    Private Sub Tb_ActionWA_Click(sender As Object, e As EventArgs) Handles Tb_ActionWA.Click
        ' The user name is escaped with MySqlHelper.EscapeString before being placed in the SQL
        ' text. Any returned row counts as Print permission for this voucher type.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Dim rpt As Object = Nothing
        Select Case PrintType_Id
            Case 206
                ' One report object is created and reused for every selected row; each pass only
                ' overwrites its Id and PreviousBal parameters before exporting.
                rpt = New Dsr_SaleTaxInvoicePrint_FenveRio_Multiple
                For I As Integer = 0 To Grd_Results.RowCount - 1
                    If Grd_Results.Rows(I).Cells("Selected").Value Then
                        ' Reads the invoice's own customer_cellno (column 3) and the customer
                        ' master's customer_cellno (column 5) to decide where to send.
                        Dim cmdInvoice As New MySqlCommand("select saletax_m.saletaxm_id, saletax_m.customer_id, saletax_m.customer_name, saletax_m.customer_cellno, customers.customer_name, customers.customer_cellno,saletax_m.display_id FROM saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) where saletax_m.saletaxm_id=@saletaxmid and saletax_m.companies_id=@companyid and saletax_m.fiscalyear_id=@fiscalyearid and saletax_m.vouchertype_id=" & Me.Tag & "", conn)
                        cmdInvoice.Parameters.AddWithValue("@saletaxmid", Grd_Results.Rows(I).Cells("SaletaxM_id").Value)
                        cmdInvoice.Parameters.AddWithValue("@companyid", Cmb_Company.SelectedValue)
                        cmdInvoice.Parameters.AddWithValue("@fiscalyearid", Cmb_FiscalYear.SelectedValue)
                        Dim ds1 As New DataSet
                        Dim daInvoice As New MySqlDataAdapter(cmdInvoice)
                        daInvoice.Fill(ds1, "saletax_m")
                        If ds1.Tables(0).Rows.Count > 0 Then

                            Dim strNum As String
                            strNum = ""


                            ' The invoice's own number takes priority over the customer master's
                            ' number. If neither passes check4validnumber, the row is skipped: no
                            ' export, no upload, and it stays selected.
                            If check4validnumber(ds1.Tables(0).Rows(0)(3)) = True Then
                                strNum = ds1.Tables(0).Rows(0)(3)
                            ElseIf check4validnumber(ds1.Tables(0).Rows(0)(5)) = True Then
                                strNum = ds1.Tables(0).Rows(0)(5)
                            Else
                                GoTo done
                            End If

                            Dim crParameterFieldDefinitions As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
                            Dim crParameterFieldDefinition As ParameterFieldDefinition = crParameterFieldDefinitions("Id")
                            Dim crParameterValues As ParameterValues = New ParameterValues
                            Dim crParameterDiscreteValue As ParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = Grd_Results.Rows(I).Cells("SaletaxM_id").Value
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)
                            crParameterFieldDefinition = crParameterFieldDefinitions("PreviousBal")
                            crParameterValues = New ParameterValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = 0
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

                            Dim DiskOpts As New DiskFileDestinationOptions()
                            Dim formatOpts As New PdfRtfWordFormatOptions()

                            ' The file name is voucher type, company, fiscal year and display id
                            ' joined by dashes. For example, Tag 12, Company_Id 3, FiscalYear_id 5
                            ' and display_id 1001 give 12-3-5-1001.pdf, so resending the same
                            ' invoice overwrites the same local and remote file.
                            Dim newFileName As String = Me.Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & ds1.Tables(0).Rows(0)("display_id") & ".pdf"
                            Dim sFilePath As String = Application.StartupPath & "\" & newFileName
                            Dim fileUrl As String = sFilePath

                            DiskOpts.DiskFileName = sFilePath

                            ' The recipient gets this FilesLink_Url address under uploads/, not
                            ' the FTP address the file is uploaded to.
                            Dim url As String = My.Settings.FilesLink_Url & "uploads/" & newFileName
                            Dim CrExportOptions As ExportOptions
                            CrExportOptions = rpt.ExportOptions
                            With CrExportOptions
                                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                                .DestinationOptions = DiskOpts
                                .FormatOptions = formatOpts
                            End With
                            rpt.Export()
                            ' Uploads the exported bytes over FTP before sending, so the link
                            ' exists when the message goes out. The upload happens even when
                            ' WA_api_TypeId is not 1.
                            Dim request As FtpWebRequest = WebRequest.Create(My.Settings.FilesFtp_Url & newFileName)
                            request.Credentials = New NetworkCredential(My.Settings.FilesFtp_User, My.Settings.FilesFtp_Password)
                            request.Method = WebRequestMethods.Ftp.UploadFile
                            Dim b() As Byte = File.ReadAllBytes(fileUrl)
                            Dim s As Stream = request.GetRequestStream()
                            s.Write(b, 0, b.Length)
                            s.Close()
                            s.Dispose()

                            Select Case WA_api_TypeId
                                Case 1
                                    Whatsapp_Doc2(url, strNum, WA_api_Param1, "Belralix")
                                    If WA_SendToCompanyCellNumber = 1 Then
                                        ' Waits five seconds between the customer message and the
                                        ' copy sent to the company number.
                                        System.Threading.Thread.Sleep(5000)
                                        Whatsapp_Doc2(url, companies_CellNo, WA_api_Param1, "Belralix")
                                    End If
                                Case Else
                            End Select
                            ' Flips Selected, which was True to reach here, so rows already sent
                            ' end up deselected and are not resent on a second click.
                            Grd_Results.Rows(I).Cells("Selected").Value = Not Grd_Results.Rows(I).Cells("Selected").Value
                            ' Waits seven seconds between sends. The wait is skipped only when
                            ' this is the last grid row, not the last selected row.
                            If Not I = Grd_Results.RowCount - 1 Then
                                System.Threading.Thread.Sleep(7000)
                            End If
                        End If
                    End If
' Skipped rows jump here. DoEvents keeps the form repainting during the long sleeps and uploads.
done:
                    Application.DoEvents()
                Next
                MsgBox("Finished sending")
        End Select
    End Sub

    ''' <summary>
    ''' Builds one plain-text summary of the open voucher and sends it to the form's cell number,
    ''' the customer's cell number and, if enabled, the company's number. When Txt_Id converts to
    ''' zero, nothing is built or sent.
    ''' </summary>
    Private Sub Tb_WhatsappText_Click(sender As System.Object, e As System.EventArgs) Handles Tb_WhatsappText.Click
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub

        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Dim strMain As String
        strMain = ""
        strMain = Cmb_LetterHead.Text
        strMain = strMain & vbNewLine & Lbl_FormCaption.Text
        strMain = strMain & vbNewLine & DisplayId_Caption & " : " & Txt_DisplayId.Text
        strMain = strMain & vbNewLine & Lbl_DtSaleTax.Text & " : " & Dt_SaleTax.Text
        strMain = strMain & vbNewLine & Lbl_PartyName.Text & " : " & SlcMultiCombo_Customer.MyText
        strMain = strMain & vbNewLine
        strMain = strMain & vbNewLine
        ' Each "#" in labels and values becomes "No.", the same replacement later applied to the
        ' details and totals.
        strMain = Replace(strMain, "#", "No.")
        strMain = strMain & Lbl_FormCaption.Text


        Dim strDetails As String
        strDetails = ""
        strDetails = "Article details:"


        ' Writes one "Header : value" line for every visible grid column of every row, with a
        ' blank line after each row. Hidden columns are left out of the message.
        For I As Integer = 0 To Grd_SaleTax.RowCount - 1
            For J As Integer = 0 To Grd_SaleTax.ColumnCount - 1
                If Grd_SaleTax.Columns(J).Visible = True Then
                    strDetails = strDetails & vbNewLine & Grd_SaleTax.Columns(J).HeaderText & " : " & Grd_SaleTax.Rows(I).Cells(J).Value
                End If
            Next
            strDetails = strDetails & vbNewLine
            strDetails = strDetails & vbNewLine
        Next
        strDetails = Replace(strDetails, "#", "No.")

        Dim strTotals As String
        strTotals = ""
        strTotals = "TOTALS:"


        ' A totals line is included only when its panel is visible, so the message mirrors what
        ' the form shows.
        If Tlp_PreviousBal.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_PreviousBal.Text & " : " & Txt_PreviousBal.Text
        End If

        If Tlp_GrandTotal.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_GrandTotal.Text & " : " & Txt_GrandTotal.Text
        End If
        If Tlp_SpecialDiscount.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_SpecialDiscount.Text & " : " & Txt_SpecialDiscount.Text
        End If
        If Tlp_TotalAfterSpecialDiscount.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_TotalAfterSpecialDiscount.Text & " : " & Txt_TotalAfterSpecialDiscount.Text
        End If
        If Tlp_ServiceCharges.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_ServiceCharges.Text & " : " & Txt_ServiceCharges.Text
        End If
        ' The Tlp_ServiceCharges panel controls both the service charges line and the
        ' total-after-service-charges line.
        If Tlp_ServiceCharges.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_TotalAfterServiceCharges.Text & " : " & Txt_TotalAfterServiceCharges.Text
        End If
        If Tlp_TotalAfterPreviousBal.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_TotalAfterPreviousBal.Text & " : " & Txt_TotalAfterPreviousBal.Text
        End If
        If Tlp_PaidByCash.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_PaidByCash.Text & " : " & Txt_AmountAdjustedCash.Text
        End If
        If Tlp_PaidByChq.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_PaidByChqAmount.Text & " : " & Txt_AmountAdjustedChq.Text
        End If
        If Tlp_PaidByCreditCard.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_PaidByCreditCard.Text & " : " & Txt_AmountAdjustedCreditCard.Text
        End If
        If Tlp_TotalAfterPaid.Visible = True Then
            strTotals = strTotals & vbNewLine & Lbl_TotalAfterPaid.Text & " : " & Txt_TotalAfterPaid.Text
        End If

        strTotals = Replace(strTotals, "#", "No.")


        ' Each recipient is tried on its own. If Txt_CellNumber and Txt_CustomerCellNo hold the
        ' same number, that number receives the message twice.
        If check4validnumber(Txt_CellNumber.Text) = True Then
            Select Case WA_api_TypeId
                Case 1
                    WhatsApp_Text2(strMain & strDetails & strTotals, Txt_CellNumber.Text, WA_api_Param1)
                Case Else
            End Select
        End If

        If check4validnumber(Txt_CustomerCellNo.Text) = True Then
            Select Case WA_api_TypeId
                Case 1
                    WhatsApp_Text2(strMain & strDetails & strTotals, Txt_CustomerCellNo.Text, WA_api_Param1)
                Case Else
            End Select
        End If

        ' The company copy needs both the WA_SendToCompanyCellNumber flag set to 1 and a valid
        ' companies_CellNo, and is sent after a five-second wait.
        If WA_SendToCompanyCellNumber = 1 And check4validnumber(companies_CellNo) = True Then
            Select Case WA_api_TypeId
                Case 1
                    System.Threading.Thread.Sleep(5000)
                    WhatsApp_Text2(strMain & strDetails & strTotals, companies_CellNo, WA_api_Param1)
                Case Else
            End Select
        End If


    End Sub


    ''' <summary>
    ''' Shows the knock-off panel only when it is hidden; clicking while it is already showing does
    ''' nothing.
    ''' </summary>
    Private Sub Tb_ActionKnockOffSelected_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ActionKnockOffSelected.Click
        If Panel_KnockOff.Visible = False Then
            Lbl_KnockOff.Text = "Select the book where to knock-off"
            ' The list filters, the results grid and the action toolbar are disabled so only the
            ' panel can be used. They remain disabled after this method returns.
            Flp_List.Enabled = False
            Grd_Results.Enabled = False

            Panel_KnockOff.Parent = Tab_List
            Panel_KnockOff.Top = tb_ResultActions.Top - Panel_KnockOff.Height
            ' The panel's left edge is the summed width of the visible buttons among SelectAll,
            ' SelectNone, DeleteSelected and KnockOffSelected. For example, widths 80, 80, 90 and
            ' 100 with SelectNone hidden give 270. The Top setting places the panel directly above
            ' the toolbar.
            Panel_KnockOff.Left = IIf(Tb_ActionSelectAll.Visible = False, 0, Tb_ActionSelectAll.Width) + IIf(Tb_ActionSelectNone.Visible = False, 0, Tb_ActionSelectNone.Width) + IIf(Tb_ActionDeleteSelected.Visible = False, 0, Tb_ActionDeleteSelected.Width) + IIf(Tb_ActionKnockOffSelected.Visible = False, 0, Tb_ActionKnockOffSelected.Width)
            Panel_KnockOff.Visible = True
            Panel_KnockOff.BringToFront()
            ' Clears the book selection and sets the date to today, so no earlier choice carries
            ' into a new knock-off.
            SlcMultiCombo_KnockOff.MyId = ""
            SlcMultiCombo_KnockOff.MyText = ""
            Dt_KnockOff.Value = Today
            tb_ResultActions.Enabled = False
        End If
    End Sub


End Class
