' Sends each ticked invoice in Grd_Results to its shipper's cell number as a PDF link, once the
' user has the Print right on this form's voucher type. Ticked invoice numbers are joined into one
' list, and duplicates are removed. Each invoice then goes through four steps: look up the
' shipper's cell number, export the invoice report to a PDF in the startup folder, upload that PDF
' by FTP, and pass its public URL to Whatsapp_Doc2. One file name is used for the local file, the
' FTP path and the public URL.
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Net

Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    Private Sub Tb_ActionWAInvoiceSelected_Click(sender As Object, e As EventArgs) Handles Tb_ActionWAInvoiceSelected.Click

        ' A row comes back only if the logged-in user holds the Print access type on this form's
        ' voucher type (Me.Tag).
        Dim RightCheck As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Connect_to_Application.Txt_Id.Text.Replace("'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If RightCheck.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Log(Tag, "WA INVOICE SELECTED", Txt_DisplayId.Text)

        Dim InvoiceList As String
        InvoiceList = ""
        ' Ticked rows give a comma-separated list. For example, ticked invoices 101 and 102 give
        ' "101,102".
        For i = 0 To Grd_Results.RowCount - 1
            Dim bSelected As Boolean = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
            If bSelected = True Then InvoiceList = IIf(InvoiceList = "", Grd_Results.Rows(i).Cells("Our Inv No.").Value, InvoiceList & "," & Grd_Results.Rows(i).Cells("Our Inv No.").Value)
        Next
        If InvoiceList.Length > 0 Then


            ' Distinct means an invoice ticked on several rows is sent only once. For example,
            ' "101,102,101" gives 101 and 102.
            For Each VoucherNum As String In InvoiceList.Split(",").Distinct.ToArray
                Dim VoucherCell As String = ""

                Dim CustomerDs As DataSet
                CustomerDs = MyDataSet("select customers.customer_cellno from couriershipments inner join customers on couriershipments.shipper_id=customers.customer_id where Invoice_No=" & VoucherNum & " and couriershipments.vouchertype_id=" & Me.Tag & " and couriershipments.company_id=" & Cmb_Company.SelectedValue & " and couriershipments.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "couriershipments")
                ' An invoice with no matching shipment, or whose cell number check4validnumber
                ' rejects, is skipped without any message.
                If CustomerDs.Tables(0).Rows.Count = 0 OrElse Not check4validnumber(CustomerDs.Tables(0).Rows(0)("customer_cellno")) Then
                Else

                    If check4validnumber(CustomerDs.Tables(0).Rows(0)("customer_cellno")) Then
                        VoucherCell = CustomerDs.Tables(0).Rows(0)("customer_cellno")
                    End If


                    Dim DiskOpts As New DiskFileDestinationOptions()
                    Dim FormatOpts As New PdfRtfWordFormatOptions
                    Dim FN As String
                    ' The name is built from Tag, Company_Id, FiscalYear_id and the invoice
                    ' number. For example, 12, 1, 3 and 101 give "12-1-3-101.pdf".
                    FN = Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & VoucherNum & ".pdf"
                    Dim InputFileName As String = Application.StartupPath & "\" & FN
                    DiskOpts.DiskFileName = InputFileName
                    Dim Source As String = InputFileName
                    ' This public URL has to point at the same file that the FTP upload below
                    ' writes to the "htdocs/pdf/" folder.
                    Dim Targ As String = My.Settings.DocsLink_Url & "pdf/" & FN

                    Dim CrReportDocument As Object = Nothing
                    ' Only PrintType_Id 1 maps to a report document.
                    Select Case PrintType_Id
                        Case 1
                            CrReportDocument = New Dsr_ShipmentInvoices

                    End Select

                    With CrReportDocument.ExportOptions
                        .ExportDestinationType = ExportDestinationType.DiskFile
                        .ExportFormatType = ExportFormatType.PortableDocFormat
                        .DestinationOptions = DiskOpts
                        .FormatOptions = FormatOpts
                    End With

                    Dim CRParamFDef As ParameterFieldDefinition
                    Dim CRParamFDefs As ParameterFieldDefinitions
                    CRParamFDefs = CrReportDocument.DataDefinition.ParameterFields
                    CRParamFDef = CRParamFDefs.Item("id")
                    Dim CrParameterDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
                    Dim CrParameterValues As CrystalDecisions.Shared.ParameterValues

                    ' The invoice number is set as the report's "id" parameter before the export.
                    CrParameterValues = CRParamFDef.CurrentValues
                    CrParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    CrParameterDiscreteValue.Value = VoucherNum
                    CrParameterValues.Add(CrParameterDiscreteValue)
                    CRParamFDef.ApplyCurrentValues(CrParameterValues)

                    ' Writes the PDF to InputFileName in the startup folder. The report is closed
                    ' and disposed only after the export.
                    CrReportDocument.Export()
                    CrReportDocument.Close()
                    CrReportDocument.Dispose()

                    Dim request As FtpWebRequest = WebRequest.Create(My.Settings.DocsFtp_Url & "htdocs/pdf/" & FN)
                    request.Credentials = New Net.NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)

                    request.Method = WebRequestMethods.Ftp.UploadFile
                    ' The whole exported file is read into memory and written to the FTP request
                    ' stream. The local copy is left in place.
                    Dim doc As Byte() = System.IO.File.ReadAllBytes(Source)
                    Dim requestStream As System.IO.Stream = request.GetRequestStream()
                    requestStream.Write(doc, 0, doc.Length)
                    requestStream.Close()
                    requestStream.Dispose()

                    ' The public URL, the cell number and the company name are passed on after the
                    ' upload has finished.
                    Whatsapp_Doc2(Targ, VoucherCell, "WHATSAPP_API_KEY", "Testing : " & Cmb_Company.Text)
                End If
            Next


        End If

        ' This message appears even when no rows were ticked or every invoice was skipped.
        MsgBox("Finished Sending")

    End Sub


End Class
