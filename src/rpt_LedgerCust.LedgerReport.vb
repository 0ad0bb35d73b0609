' Builds a ledger of the accounts ticked in the tree and either opens it in the shared print
' preview or, for target "WA", exports one PDF per customer account, uploads it by FTP and passes
' its link and the customer's cell number to Common.Whatsapp_Doc2. Control runs from
' getSelectedItems, which fills SelectedItems, through one of three stored procedures that write
' ledger rows into a temp table under the current user id, to the Crystal report filtered on that
' user id. The procedure runs before the report is bound or exported, since the viewer filter
' points at that temp table. Settings such as GL_Included, FinancialsTable_Name,
' DevelopedBy_visible and Party_VoucherTypeId come from state shared with the rest of the form,
' several of them loaded by Setup_VoucherType.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Ports
Imports System.Data
Imports HtmlAgilityPack
Imports System.Threading
Partial Public Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rpt is a Crystal report instance used late-bound through Object. Target "Print" shows it and
    ''' "WA" exports and sends it per account. Any other value runs the procedure and sets up the
    ''' viewer without showing anything.
    ''' </summary>
    Private Sub Setup_Ledger_v4(ByVal sender As Object, ByVal Rpt As Object, ByVal Target As String)
        Dim Report As Object

        ' SelectedItems comes back as a comma list of account ids, e.g. "12,45", or empty when no
        ' leaf account is ticked.
        getSelectedItems(Tvw_COA)

        If SelectedItems = "" Then
            MsgBox("Please select the account to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        Report = Nothing
        Dim Cmd As MySqlCommand = Nothing
        Report = Rpt

        ' The procedure is picked from the list's shape. Exactly "0" uses the all-accounts
        ' procedure and one id without a comma uses the single-account one. Two or more ids use
        ' the list procedure: for "12,45" InStr finds the comma at 3, so the list procedure runs.
        If SelectedItems = "0" Then
            Cmd = New MySqlCommand("proc_accLedger_Multicurrency_All_v4", conn)
        ElseIf InStr(SelectedItems, ",") = 0 Then
            Cmd = New MySqlCommand("proc_accLedger_Multicurrency_SingleAcc_v4", conn)
        ElseIf InStr(SelectedItems, ",") > 0 Then
            Cmd = New MySqlCommand("proc_accLedger_Multicurrency_v4", conn)
        End If

        With Cmd
            'Variables decleration

            Dim I_p_v_companyid, I_p_v_fiscalyearid, I_p_v_dt_to, I_p_v_InsertIntoTempTable, I_p_v_UserId, I_p_v_dt_from, I_p_v_Detailed, I_p_v_gl, I_p_v_inventory, I_p_v_subscription, I_p_v_FinancialsTable_Name, I_p_v_coa_id, I_p_v_ZeroTransInclude As Object


            .CommandType = CommandType.StoredProcedure
            .CommandTimeout = 0
            ' Each procedure takes a different leading set. "0" sends company and fiscal year, and
            ' one id sends only v_coa_id as a number. A list sends v_coa_id as a string plus
            ' company and fiscal year.
            If SelectedItems = "0" Then
                I_p_v_companyid = .Parameters.Add("v_companyid", MySqlDbType.Int64)
                I_p_v_companyid.Value = Cmb_Companies.SelectedValue

                I_p_v_fiscalyearid = .Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
                I_p_v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue

            Else
                If InStr(SelectedItems, ",") = 0 Then
                    I_p_v_coa_id = .Parameters.Add("v_coa_id", MySqlDbType.Int64)
                    I_p_v_coa_id.Value = SelectedItems
                ElseIf InStr(SelectedItems, ",") > 0 Then
                    I_p_v_coa_id = .Parameters.Add("v_coa_id", MySqlDbType.String)
                    I_p_v_coa_id.Value = SelectedItems


                    I_p_v_companyid = .Parameters.Add("v_companyid", MySqlDbType.Int64)
                    I_p_v_companyid.Value = Cmb_Companies.SelectedValue

                    I_p_v_fiscalyearid = .Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
                    I_p_v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue


                End If
            End If

            I_p_v_dt_to = .Parameters.Add("v_dt_to", MySqlDbType.DateTime)
            I_p_v_dt_to.Value = MySqlDateTime(Dt_To.Value)

            ' 1 makes the procedure write its rows into the temp table under v_UserId, which the
            ' viewer's selection formula on tmp_accLedger.user_Id reads later.
            I_p_v_InsertIntoTempTable = .Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
            I_p_v_InsertIntoTempTable.Value = 1

            I_p_v_UserId = .Parameters.Add("v_UserId", MySqlDbType.Int64)
            I_p_v_UserId.Value = CurrentUser_Id


            I_p_v_dt_from = .Parameters.Add("v_dt_from", MySqlDbType.DateTime)
            I_p_v_dt_from.Value = MySqlDateTime(Dt_From.Value)

            ' Fixed at 0 here; the Detailed choice is applied afterwards by hiding the report's
            ' detail section instead.
            I_p_v_Detailed = .Parameters.Add("v_Detailed", MySqlDbType.Int64)
            I_p_v_Detailed.Value = 0

            I_p_v_gl = .Parameters.Add("v_gl", MySqlDbType.Int16)
            I_p_v_gl.Value = GL_Included

            I_p_v_inventory = .Parameters.Add("v_inventory", MySqlDbType.Int16)
            I_p_v_inventory.Value = Inventory_Included

            I_p_v_subscription = .Parameters.Add("v_subscription", MySqlDbType.Int16)
            I_p_v_subscription.Value = Subscription_Included

            I_p_v_FinancialsTable_Name = .Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
            I_p_v_FinancialsTable_Name.Value = FinancialsTable_Name

            I_p_v_ZeroTransInclude = .Parameters.Add("v_ZeroTransInclude", MySqlDbType.Int16)
            I_p_v_ZeroTransInclude.Value = ZeroValueTransInLedger_Visible

            ' A timeout of 0 removes the client-side time limit for the procedure call.
            .CommandTimeout = 0

            ' Runs now so the temp table is filled before the report is bound; the ledger rows
            ' land in that table, not in a result read here.
            .ExecuteNonQuery()
            ' These viewer parameters only feed the preview. The WA branch sets the report's own
            ' parameter definitions instead.
            Dim DictionaryItems As New ParameterFields
            Dim DictionaryItem, DictionaryItem1 As ParameterField
            Dim paramvalue, paramvalue1 As ParameterDiscreteValue
            ' Add parameter fields to your report as follows
            DictionaryItem = New ParameterField
            paramvalue1 = New ParameterDiscreteValue
            DictionaryItem.ParameterFieldName = "v_dtto"
            paramvalue1.Value = MySqlDateTime(Dt_To.Value)
            DictionaryItem.CurrentValues.Add(paramvalue1)
            DictionaryItems.Add(DictionaryItem)


            DictionaryItem1 = New ParameterField
            paramvalue = New ParameterDiscreteValue
            DictionaryItem1.ParameterFieldName = "v_dtfrom"
            paramvalue.Value = MySqlDateTime(Dt_From.Value)
            DictionaryItem1.CurrentValues.Add(paramvalue)
            DictionaryItems.Add(DictionaryItem1)

            ' Now pass these parameters to Crystal Report Object

            Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = DictionaryItems
            Frm_PrintPreview.rpt_Viewer.ReportSource = Report
            ' Limits the report to this user's rows, e.g. "{tmp_accLedger.user_Id}=7" for user 7,
            ' so other users' rows in the same temp table are not shown.
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accLedger.user_Id}=" & CurrentUser_Id
            Frm_PrintPreview.MdiParent = mdiMain

            ' Any other Cmb_Detailed text leaves the detail section as the layout defines it.
            If Cmb_Detailed.Text = "No" Then
                Report.ReportDefinition.Sections("DetailSection1").SectionFormat.EnableSuppress = True
            End If

            If DevelopedBy_visible = 1 Then
                Report.ReportDefinition.Sections("Section_DevBy").SectionFormat.EnableSuppress = False
            Else
                Report.ReportDefinition.Sections("Section_DevBy").SectionFormat.EnableSuppress = True
            End If
            ' The viewer and section settings above apply to both targets; only "Print" opens the
            ' preview.
            If Target = "Print" Then
                Frm_PrintPreview.Show()
            ElseIf Target = "WA" Then

                ' One pass per id; with a single account or "0" the array has one element.
                Dim arrayCOA() As String = SelectedItems.Split(",")
                Dim DT_Customers As DataSet
                For i As Integer = 0 To UBound(arrayCOA) Step 1
                    ' Only accounts linked to a customer of the selected company, fiscal year and
                    ' party voucher type get a ledger. Val turns each text id into a number for
                    ' the query.
                    DT_Customers = MyDataSet("select * from customers where companies_id=" & Val(CStr(Cmb_Companies.SelectedValue)) & " and fiscalyear_id=" & Val(CStr(Cmb_FiscalYear.SelectedValue)) & " and vouchertype_id=" & Party_VoucherTypeId & " and customer_coaid=" & Val(arrayCOA(i)), "customers")
                    If DT_Customers.Tables(0).Rows.Count > 0 Then
                        Dim Party_Num As String = ""
                        ' An invalid cell number jumps to continue1, so that account gets no PDF
                        ' and no message, but the pause between accounts still applies.
                        If check4validnumber(DT_Customers.Tables(0).Rows(0)("customer_cellno")) = False Then
                            GoTo continue1
                        ElseIf check4validnumber(DT_Customers.Tables(0).Rows(0)("customer_cellno")) = True Then
                            Party_Num = DT_Customers.Tables(0).Rows(0)("customer_cellno")
                        End If
                        Dim crParameterFieldDefinitions As ParameterFieldDefinitions
                        Dim crParameterFieldDefinition As ParameterFieldDefinition
                        Dim crParameterValues As ParameterValues
                        Dim crParameterDiscreteValue As ParameterDiscreteValue
                        ' Parameters are applied on the report itself, so each export carries this
                        ' pass's account id with the user and date range. They are reapplied on
                        ' every pass.
                        crParameterFieldDefinitions = Report.DataDefinition.ParameterFields()

                        crParameterFieldDefinition = crParameterFieldDefinitions("v_dtfrom")
                        crParameterValues = New ParameterValues

                        crParameterDiscreteValue = New ParameterDiscreteValue()
                        crParameterDiscreteValue.Value = Dt_From.Value
                        crParameterValues.Add(crParameterDiscreteValue)
                        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)


                        crParameterFieldDefinition = crParameterFieldDefinitions("v_dtto")
                        crParameterValues = New ParameterValues
                        crParameterDiscreteValue = New ParameterDiscreteValue()
                        crParameterDiscreteValue.Value = Dt_To.Value
                        crParameterValues.Add(crParameterDiscreteValue)
                        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

                        crParameterFieldDefinition = crParameterFieldDefinitions("v_userid")
                        crParameterValues = New ParameterValues
                        crParameterDiscreteValue = New ParameterDiscreteValue()
                        crParameterDiscreteValue.Value = CurrentUser_Id
                        crParameterValues.Add(crParameterDiscreteValue)
                        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)


                        crParameterFieldDefinition = crParameterFieldDefinitions("v_coaid")
                        crParameterValues = New ParameterValues
                        crParameterDiscreteValue = New ParameterDiscreteValue()
                        crParameterDiscreteValue.Value = arrayCOA(i)
                        crParameterValues.Add(crParameterDiscreteValue)
                        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

                        Dim Destination As New DiskFileDestinationOptions()
                        Dim pdfFormatOpts As New PdfRtfWordFormatOptions
                        ' The name joins the form's Tag, Company_Id, FiscalYear_id and the
                        ' customer's display_id. For example, Tag 12, company 1, year 3 and
                        ' display id C001 give "12-1-3-C001.pdf". The session ids are used here,
                        ' not the combo values.
                        Dim pdfFileName As String = Me.Tag & "-" & CStr(Company_Id) & "-" & CStr(FiscalYear_id) & "-" & DT_Customers.Tables(0).Rows(0)("display_id") & ".pdf"
                        Dim excelFname As String = Application.StartupPath & "\" & pdfFileName
                        Destination.DiskFileName = excelFname

                        Dim pdfpath As String = excelFname

                        ' The link is built from a different setting than the FTP target; both
                        ' share the same file name.
                        Dim pdfURL As String = My.Settings.LedgerShareLink_Url & "uploads/" & pdfFileName

                        Dim CrExportOptions As ExportOptions = Report.ExportOptions
                        With CrExportOptions

                            .ExportDestinationType = ExportDestinationType.DiskFile
                            .ExportFormatType = ExportFormatType.PortableDocFormat
                            .DestinationOptions = Destination
                            .FormatOptions = pdfFormatOpts

                        End With
                        ' Writes the PDF to the startup folder, and the upload below reads it back
                        ' from that path.
                        Report.Export()
                        'Here Uploading file to FTP
                        Dim request As System.Net.FtpWebRequest = System.Net.WebRequest.Create(My.Settings.LedgerShareFtp_Url & pdfFileName)
                        request.Credentials = New System.Net.NetworkCredential(My.Settings.LedgerShareFtp_User, My.Settings.LedgerShareFtp_Password)
                        request.Method = System.Net.WebRequestMethods.Ftp.UploadFile

                        ' The whole file is read into memory and written in one call. The Finally
                        ' closes the request stream even when Write throws.
                        Dim retFileData As Byte() = System.IO.File.ReadAllBytes(pdfpath)
                        Dim retfileStream As Stream = request.GetRequestStream()
                        Try
                            retfileStream.Write(retFileData, 0, retFileData.Length)
                        Finally
                            retfileStream.Close()
                            retfileStream.Dispose()
                        End Try

                        ' Only API type 1 sends a message. For any other WA_api_TypeId the PDF is
                        ' still exported and uploaded, but nothing is sent.
                        Select Case Common.WA_api_TypeId
                            Case 1
                                Common.Whatsapp_Doc2(pdfURL, Party_Num, Common.WA_api_Param1, "Contoso")
                        End Select
                    End If
continue1:
                    ' Waits 7 seconds between accounts but not after the last, so N accounts add
                    ' (N-1)×7 s, e.g. 5 accounts wait 28 s, with the calling thread blocked
                    ' meanwhile.
                    If i <> UBound(arrayCOA) Then
                        Thread.Sleep(7000)
                    End If
                Next
                ' Shown once after every account has been tried, skipped ones included.
                MsgBox("Finished sending ledgers")
            End If

        End With

    End Sub

End Class
