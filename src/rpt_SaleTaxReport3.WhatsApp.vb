' Exports an already-built report and delivers it, in this order. After a valid number is entered,
' the criteria parameter and the preview viewer's selection formula are copied onto the document.
' The document is then written as a PDF beside the executable and pushed by FTP. Finally, its link
' is handed to the WhatsApp sender for the configured API type.
Imports CrystalDecisions.Shared
' The register's WA buttons: the report their plain button makes is exported to PDF, uploaded and
' sent by WhatsApp, as the trial balance's WA buttons send theirs (rpt_TrialAcc.PrintAndWhatsApp.vb).
Partial Public Class rpt_SaleTaxReport3

    Private Sub Send_WA(ByVal Report As Object, ByVal CriteriaText As String)
tryagain:
        Dim whatsappnumber As String = InputBox("Enter WhatsApp No. in the format (3001234567)", "WhatsApp No.", "3001234567")
        If whatsappnumber = "" Then Exit Sub
        ' Cancel or an empty entry ends without exporting; a number that check4validnumber rejects
        ' shows the prompt again, as often as needed.
        If Not check4validnumber(whatsappnumber) Then GoTo tryagain
        ' Export renders the document itself: the viewer's formula and parameter go on it too.
        Dim parameterField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = Report.DataDefinition.ParameterFields("CriteriaText")
        Dim parameterValues As ParameterValues = parameterField.CurrentValues
        parameterValues.Add(New ParameterDiscreteValue With {.Value = CriteriaText})
        parameterField.ApplyCurrentValues(parameterValues)
        ' The formula is taken from the preview viewer, so the exported file matches what was last
        ' previewed there.
        Report.RecordSelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula

        Dim objOpt As New DiskFileDestinationOptions()
        ' Screen tag, company, fiscal year and user form the name, e.g. 45-1-3-7.pdf, so a later
        ' send by the same user from the same screen, company and year overwrites both the local
        ' file and the uploaded one.
        Dim ReportName As String = Me.Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & CurrentUser_Id & ".pdf"
        Dim FileName As String = Application.StartupPath & "\" & ReportName
        objOpt.DiskFileName = FileName
        ' The link and the FTP target share ReportName, so the link names the file uploaded below.
        Dim Link As String = My.Settings.FilesLink_Url & "share/" & ReportName
        Dim expOpts As ExportOptions = Report.ExportOptions
        With expOpts
            .ExportDestinationType = ExportDestinationType.DiskFile
            .ExportFormatType = ExportFormatType.PortableDocFormat
            .DestinationOptions = objOpt
            .FormatOptions = New PdfRtfWordFormatOptions()
        End With
        Report.Export()

        Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(My.Settings.FilesFtp_Url & ReportName), System.Net.FtpWebRequest)
        request.Credentials = New Net.NetworkCredential(My.Settings.FilesUploaderFtp_User, My.Settings.FilesUploaderFtp_Password)
        request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        Dim fileContents() As Byte = System.IO.File.ReadAllBytes(FileName)
        Using requestStream As IO.Stream = request.GetRequestStream()
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        ' Only API type 1 sends a message; with any other type the file is still exported and
        ' uploaded, but nothing is sent.
        Select Case WA_api_TypeId
            Case 1
                Whatsapp_Doc2(Link, whatsappnumber, WA_api_Param1, "Belralix")
        End Select
    End Sub
End Class
