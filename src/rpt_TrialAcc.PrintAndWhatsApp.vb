' Prepares trial-balance reports for the accounts picked in the tree, then either previews them or
' sends them as a PDF. Once something is selected, each method runs a stored procedure that fills
' a per-user temp table. It then deletes the rows whose coa_id is not in SelectedItems, and only
' after that attaches a selection formula and the report object to Frm_PrintPreview's viewer. The
' 2-column path reads tmp_acctrialclosingbalonly through MakeCriteria; the 4-column paths read
' tmp_acctrial4col through MakeCriteria4Col and pass both a start and an end date. On the "WA"
' target the report is exported to a PDF beside the program, uploaded by FTP, and its share link
' is handed to Whatsapp_Doc2.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rpt is late bound, so whatever is passed must expose DataDefinition, ExportOptions,
    ''' RecordSelectionFormula and Export for the "WA" branch to work. Target "Print" previews and
    ''' "WA" sends. Any other value fills the temp table and sets up the viewer but shows nothing.
    ''' </summary>
    Private Sub Setup_Cb2Col_v4(ByVal Rpt As Object, ByVal Target As String)
        ' SelectedItems is read right after this call; when it is empty, the method stops before
        ' any database work.
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The viewer gets only dt_to here, because this layout takes no start date.
        Dim paramFields As New CrystalDecisions.Shared.ParameterFields()
        Dim paramField As New CrystalDecisions.Shared.ParameterField()
        Dim disVal As New CrystalDecisions.Shared.ParameterDiscreteValue()


        paramField.ParameterFieldName = "dt_to"
        disVal.Value = MySqlDateTime(Dt_To.Value)

        paramField.CurrentValues.Add(disVal)

        paramFields.Add(paramField)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

        ' Runs on the shared conn, which must already be open. The CurrentUser_Id passed here is
        ' the same id that the delete and the selection formula below filter on.
        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all_v4", conn)
        With cmd4
            .CommandType = CommandType.StoredProcedure
            Dim p1 = .Parameters.Add("v_companyid", MySql.Data.MySqlClient.MySqlDbType.Text)
            p1.Value = Cmb_Companies.SelectedValue
            Dim p2 = .Parameters.Add("v_fiscalyearid", MySql.Data.MySqlClient.MySqlDbType.Text)
            p2.Value = Cmb_FiscalYear.SelectedValue

            Dim p31 = .Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p31.Value = MySqlDateTime(Dt_To.Value)

            Dim p5 = .Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int64)
            p5.Value = 1
            Dim p6 = .Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int64)
            p6.Value = CurrentUser_Id

            ' The three Int16 flags and the table name are extra inputs of the v4 procedures;
            ' Setup_Cb4Col sends none of them.
            Dim pGL = .Parameters.Add("v_gl", MySql.Data.MySqlClient.MySqlDbType.Int16)
            pGL.Value = GL_Included
            Dim pInventory = .Parameters.Add("v_inventory", MySql.Data.MySqlClient.MySqlDbType.Int16)
            pInventory.Value = Inventory_Included
            Dim pSubscription = .Parameters.Add("v_subscription", MySql.Data.MySqlClient.MySqlDbType.Int16)
            pSubscription.Value = Subscription_Included

            Dim pp6 = .Parameters.Add("v_FinancialsTable_Name", MySql.Data.MySqlClient.MySqlDbType.String)
            pp6.Value = FinancialsTable_Name
            .CommandTimeout = 0 'unlimited
            .ExecuteNonQuery()
        End With
        ' This must run after the procedure call, since it trims this user's temp rows down to the
        ' accounts picked in the tree. SelectedItems is pasted inside "not in (...)", so it has to
        ' be a comma-separated id list; for "4,7", every row of this user with another coa_id is
        ' deleted.
        ExecuteQuery("delete from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")")


        ' The viewer formula filters on balance and on the current user. It affects only the
        ' preview, which is why the "WA" branch sets the report's own RecordSelectionFormula as
        ' well.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()

        Dim rpt_Params = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = rpt_Params
        Frm_PrintPreview.MdiParent = mdiMain

        Select Case Target
            Case "Print"
                Frm_PrintPreview.Show()

            Case "WA"
tryagain:
                ' An invalid number loops back to this prompt. Cancel or a cleared box returns ""
                ' and ends the method, with the temp table already filled and trimmed.
                Dim whatsappnumber As String = InputBox("Enter WhatsApp No. in the format (3001234567)", "WhatsApp No.", "3001234567")
                If whatsappnumber = "" Then Exit Sub
                If Not check4validnumber(whatsappnumber) Then GoTo tryagain
                Dim parameterFields As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
                Dim parameterField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
                Dim parameterValues As CrystalDecisions.Shared.ParameterValues
                Dim disVal2 As CrystalDecisions.Shared.ParameterDiscreteValue


                ' The export does not go through the viewer's ParameterFieldInfo, so dt_to is also
                ' applied to the report document's own parameter definition.
                parameterFields = rpt_Params.DataDefinition.ParameterFields
                parameterField = parameterFields("dt_to")
                parameterValues = parameterField.CurrentValues

                disVal2 = New CrystalDecisions.Shared.ParameterDiscreteValue()
                disVal2.Value = MySqlDateTime(Dt_To.Value)
                parameterValues.Add(disVal2)
                parameterField.ApplyCurrentValues(parameterValues)


                ' The PDF format options object is left at its defaults.
                Dim objOpt As New CrystalDecisions.Shared.DiskFileDestinationOptions()
                Dim objWord As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()

                ' The name depends only on the screen tag, the global company and fiscal year ids
                ' and the user, not on the dates or combo choices. Each send by the same user on
                ' this screen therefore overwrites the last file; tag 40, company 1, year 3 and
                ' user 7 give "40-1-3-7.pdf".
                Dim ReportName As String = Me.Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & CurrentUser_Id & ".pdf"
                Dim strReportPath As String = Application.StartupPath & "\" & ReportName
                objOpt.DiskFileName = strReportPath

                Dim FileName As String = strReportPath
                ' The link assumes the file uploaded to FilesFtp_Url below is served under
                ' FilesLink_Url plus "share/" with the same name.
                Dim Link As String = My.Settings.FilesLink_Url & "share/" & ReportName

                rpt_Params.RecordSelectionFormula = MakeCriteria()

                Dim expOpts As CrystalDecisions.Shared.ExportOptions = rpt_Params.ExportOptions
                With expOpts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objOpt
                    .FormatOptions = objWord
                End With
                ' Export writes the PDF to strReportPath, which the FTP step then reads whole into
                ' memory.
                rpt_Params.Export()

                ' The FTP target is FilesFtp_Url with ReportName appended directly, so that
                ' setting must end with a slash.
                Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(My.Settings.FilesFtp_Url & ReportName), System.Net.FtpWebRequest)

                request.Credentials = New Net.NetworkCredential(My.Settings.FilesUploaderFtp_User, My.Settings.FilesUploaderFtp_Password)

                request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                Dim fileContents() As Byte = System.IO.File.ReadAllBytes(FileName)
                Using requestStream As IO.Stream = request.GetRequestStream()
                    requestStream.Write(fileContents, 0, fileContents.Length)
                End Using
                ' GetResponse completes the upload and throws a WebException if the server reports
                ' an error, so the WhatsApp step below is reached only after a finished upload.
                Using response As System.Net.FtpWebResponse = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
                End Using
                ' Only type 1 sends anything. For any other WA_api_TypeId, the PDF is still
                ' exported and uploaded but no message goes out.
                Select Case WA_api_TypeId
                    Case 1
                        Whatsapp_Doc2(Link, whatsappnumber, WA_api_Param1, "Belralix")

                End Select


        End Select
    End Sub

    ''' <summary>
    ''' This 4-column variant always previews and has no "WA" branch. Its procedure gets no GL,
    ''' inventory, subscription or table-name inputs.
    ''' </summary>
    Private Sub Setup_Cb4Col(ByVal Rpt As Object)
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Both dt_from and dt_to go into one ParameterFields collection, since the viewer takes a
        ' single collection for all its parameters.
        Dim paramFields As New CrystalDecisions.Shared.ParameterFields()
        Dim paramField As New CrystalDecisions.Shared.ParameterField()
        Dim disVal As New CrystalDecisions.Shared.ParameterDiscreteValue()

        paramField.ParameterFieldName = "dt_from"
        disVal.Value = MySqlDateTime(Dt_From.Value)
        paramField.CurrentValues.Add(disVal)

        paramFields.Add(paramField)

        Dim paramField2 As New CrystalDecisions.Shared.ParameterField()
        Dim disVal2 As New CrystalDecisions.Shared.ParameterDiscreteValue()

        paramField2.ParameterFieldName = "dt_to"
        disVal2.Value = MySqlDateTime(Dt_To.Value)
        paramField2.CurrentValues.Add(disVal2)

        paramFields.Add(paramField2)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand("proc_accTrial4Col_Multicurrency_All", conn)
        With cmd4
            .CommandType = CommandType.StoredProcedure
            Dim p1 = .Parameters.Add("v_companyid", MySql.Data.MySqlClient.MySqlDbType.Text)
            p1.Value = Cmb_Companies.SelectedValue
            Dim p2 = .Parameters.Add("v_fiscalyearid", MySql.Data.MySqlClient.MySqlDbType.Text)
            p2.Value = Cmb_FiscalYear.SelectedValue

            Dim p3 = .Parameters.Add("v_dt_from", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p3.Value = MySqlDateTime(Dt_From.Value)

            Dim p31 = .Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p31.Value = MySqlDateTime(Dt_To.Value)

            Dim p5 = .Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int64)
            p5.Value = 1
            Dim p6 = .Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int64)
            p6.Value = CurrentUser_Id
            .CommandTimeout = 0 'unlimited
            .ExecuteNonQuery()
        End With
        ' Same trimming as in the 2-column path, but on tmp_acctrial4col and through a direct
        ' command on conn; it must follow the procedure call.
        Dim cmd51 = New MySql.Data.MySqlClient.MySqlCommand("delete from tmp_acctrial4col where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)
        cmd51.ExecuteNonQuery()

        ' MakeCriteria4Col filters on the report formula {@Closing}, so the report passed in has
        ' to define that formula.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria4Col()

        Dim rpt_Params = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = rpt_Params
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    ''' <summary>
    ''' Same flow as Setup_Cb2Col_v4, but on the 4-column temp table with a start and an end date.
    ''' Both dates go to the viewer, to the procedure and, for "WA", to the report document.
    ''' </summary>
    Private Sub Setup_Cb4Col_v4(ByVal Rpt As Object, ByVal Target As String)
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim paramFields As New CrystalDecisions.Shared.ParameterFields()
        Dim paramField As New CrystalDecisions.Shared.ParameterField()
        Dim disVal As New CrystalDecisions.Shared.ParameterDiscreteValue()

        paramField.ParameterFieldName = "dt_from"
        disVal.Value = MySqlDateTime(Dt_From.Value)
        paramField.CurrentValues.Add(disVal)

        paramFields.Add(paramField)

        Dim paramField2 As New CrystalDecisions.Shared.ParameterField()
        Dim disVal2 As New CrystalDecisions.Shared.ParameterDiscreteValue()

        paramField2.ParameterFieldName = "dt_to"
        disVal2.Value = MySqlDateTime(Dt_To.Value)
        paramField2.CurrentValues.Add(disVal2)

        paramFields.Add(paramField2)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

        ' The v4 procedure receives the same GL, inventory, subscription and table-name inputs as
        ' the 2-column v4 call.
        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand("proc_accTrial4Col_Multicurrency_All_v4", conn)
        With cmd4
            .CommandType = CommandType.StoredProcedure
            Dim p1 = .Parameters.Add("v_companyid", MySql.Data.MySqlClient.MySqlDbType.Text)
            p1.Value = Cmb_Companies.SelectedValue
            Dim p2 = .Parameters.Add("v_fiscalyearid", MySql.Data.MySqlClient.MySqlDbType.Text)
            p2.Value = Cmb_FiscalYear.SelectedValue

            Dim p3 = .Parameters.Add("v_dt_from", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p3.Value = MySqlDateTime(Dt_From.Value)

            Dim p31 = .Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            p31.Value = MySqlDateTime(Dt_To.Value)

            Dim p5 = .Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int64)
            p5.Value = 1
            Dim p6 = .Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int64)
            p6.Value = CurrentUser_Id

            Dim pGL = .Parameters.Add("v_gl", MySql.Data.MySqlClient.MySqlDbType.Int16)
            pGL.Value = GL_Included
            Dim pInventory = .Parameters.Add("v_inventory", MySql.Data.MySqlClient.MySqlDbType.Int16)
            pInventory.Value = Inventory_Included
            Dim pSubscription = .Parameters.Add("v_subscription", MySql.Data.MySqlClient.MySqlDbType.Int16)
            pSubscription.Value = Subscription_Included

            Dim pp6 = .Parameters.Add("v_FinancialsTable_Name", MySql.Data.MySqlClient.MySqlDbType.String)
            pp6.Value = FinancialsTable_Name
            .CommandTimeout = 0 'unlimited
            .ExecuteNonQuery()
        End With
        Dim cmd51 = New MySql.Data.MySqlClient.MySqlCommand("delete from tmp_acctrial4col where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)
        cmd51.ExecuteNonQuery()

        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria4Col()

        Dim rpt_Params = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = rpt_Params
        Frm_PrintPreview.MdiParent = mdiMain
        Select Case Target
            Case "Print"
                Frm_PrintPreview.Show()

            Case "WA"
tryagain:
                Dim whatsappnumber As String = InputBox("Enter WhatsApp No. in the format (3001234567)", "WhatsApp No.", "3001234567")
                If whatsappnumber = "" Then Exit Sub
                If Not check4validnumber(whatsappnumber) Then GoTo tryagain
                Dim parameterFields As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
                Dim parameterField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
                Dim parameterValues As CrystalDecisions.Shared.ParameterValues
                Dim disVal3 As CrystalDecisions.Shared.ParameterDiscreteValue


                ' Each parameter is fetched, extended and applied on its own: dt_from first, then
                ' dt_to, reusing the same variables.
                parameterFields = rpt_Params.DataDefinition.ParameterFields
                parameterField = parameterFields("dt_from")
                parameterValues = parameterField.CurrentValues

                disVal3 = New CrystalDecisions.Shared.ParameterDiscreteValue()
                disVal3.Value = MySqlDateTime(Dt_From.Value)
                parameterValues.Add(disVal3)
                parameterField.ApplyCurrentValues(parameterValues)

                parameterField = parameterFields("dt_to")
                parameterValues = parameterField.CurrentValues

                disVal3 = New CrystalDecisions.Shared.ParameterDiscreteValue()
                disVal3.Value = MySqlDateTime(Dt_To.Value)
                parameterValues.Add(disVal3)
                parameterField.ApplyCurrentValues(parameterValues)


                Dim objOpt As New CrystalDecisions.Shared.DiskFileDestinationOptions()
                Dim objWord As New CrystalDecisions.Shared.PdfRtfWordFormatOptions()

                ' The file name rule matches the 2-column send. A 2-column and a 4-column send
                ' from this screen by the same user therefore share one file name and overwrite
                ' each other.
                Dim ReportName As String = Me.Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & CurrentUser_Id & ".pdf"
                Dim strReportPath As String = Application.StartupPath & "\" & ReportName
                objOpt.DiskFileName = strReportPath

                Dim FileName As String = strReportPath
                Dim Link As String = My.Settings.FilesLink_Url & "share/" & ReportName

                rpt_Params.RecordSelectionFormula = MakeCriteria4Col()

                Dim expOpts As CrystalDecisions.Shared.ExportOptions = rpt_Params.ExportOptions
                With expOpts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objOpt
                    .FormatOptions = objWord
                End With
                rpt_Params.Export()

                Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(My.Settings.FilesFtp_Url & ReportName), System.Net.FtpWebRequest)

                request.Credentials = New Net.NetworkCredential(My.Settings.FilesUploaderFtp_User, My.Settings.FilesUploaderFtp_Password)

                request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                Dim fileContents() As Byte = System.IO.File.ReadAllBytes(FileName)
                Using requestStream As IO.Stream = request.GetRequestStream()
                    requestStream.Write(fileContents, 0, fileContents.Length)
                End Using
                ' The empty Using block exists for GetResponse. It finishes the transfer, disposes
                ' the response, and throws on an FTP error before any message is sent.
                Using response As System.Net.FtpWebResponse = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
                End Using
                ' As in the 2-column path, only WA_api_TypeId 1 leads to a send.
                Select Case WA_api_TypeId
                    Case 1
                        Whatsapp_Doc2(Link, whatsappnumber, WA_api_Param1, "Belralix")

                End Select


        End Select

    End Sub
End Class
