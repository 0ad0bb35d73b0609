' Stands in for the tax authority's fiscal service that Save_FBR_Invoice posts to (setting
' FBR_API_URL, POST /api/IMSFiscal/GetInvoiceNumberByModel, the JSON of an Invoice with its Items).
' It checks the invoice, makes its fiscal invoice number from the point of sale, the invoice's date
' and time and its number, keeps the invoice (fiscal/<number>.json) and answers in the shape
' FBR_Invoice_Response reads (InvoiceNumber, Code, Response, Errors). The same invoice posted again
' gets the same number.
Imports System.IO
Imports System.Web.Script.Serialization

Namespace StandIns
    Public Class FiscalService
        Private ReadOnly Folder As String
        Private ReadOnly Json As New JavaScriptSerializer()

        Public Sub New(ByVal Folder As String)
            Me.Folder = Folder
            Directory.CreateDirectory(Folder)
        End Sub

        Public Function Handle(ByVal Body As String) As Answer
            Dim Invoice As Dictionary(Of String, Object)
            Try
                Invoice = Json.Deserialize(Of Dictionary(Of String, Object))(Body)
            Catch ex As Exception
                Return Reply(400, Nothing, "101", "Invalid invoice: " & ex.Message)
            End Try
            If Invoice Is Nothing Then Return Reply(400, Nothing, "101", "Invalid invoice: empty body")
            Dim PosId As Long = ToLong(Field(Invoice, "POSID"))
            If PosId <= 0 Then Return Reply(401, Nothing, "401", "Unauthorized: the POS ID is not registered")
            Dim Number As String = CStr(If(Field(Invoice, "InvoiceNumber"), "")).Trim()
            If Number = "" Then Return Reply(400, Nothing, "102", "Invoice number missing")
            Dim Items As ArrayList = TryCast(Field(Invoice, "Items"), ArrayList)
            If Items Is Nothing OrElse Items.Count = 0 Then Return Reply(400, Nothing, "103", "Invoice has no items")
            Dim Dated As DateTime
            If Not DateTime.TryParse(CStr(If(Field(Invoice, "DateTime"), "")), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Dated) Then
                Return Reply(400, Nothing, "104", "Invalid invoice date")
            End If
            Dim Usin As String = CStr(If(Field(Invoice, "USIN"), ""))
            Dim Fiscal As String = PosId & Dated.ToString("yyMMddHHmmss") & "-" & Digits(Usin & Number)
            File.WriteAllText(Path.Combine(Folder, Fiscal & ".json"), Body)
            Return Reply(200, Fiscal, "100", Nothing)
        End Function

        Private Function Reply(ByVal Status As Integer, ByVal Fiscal As String, ByVal Code As String, ByVal Errors As String) As Answer
            Dim Answer As New Dictionary(Of String, Object) From {
                {"InvoiceNumber", Fiscal}, {"Code", Code},
                {"Response", If(Errors Is Nothing, "Fiscal Invoice Number generated successfully.", "Invoice not received.")},
                {"Errors", Errors}}
            Return New Answer(Status, "application/json", Json.Serialize(Answer))
        End Function

        Private Shared Function Field(ByVal Invoice As Dictionary(Of String, Object), ByVal Name As String) As Object
            Dim Value As Object = Nothing
            Invoice.TryGetValue(Name, Value)
            Return Value
        End Function

        Private Shared Function ToLong(ByVal Value As Object) As Long
            Dim Result As Long
            If Value Is Nothing OrElse Not Long.TryParse(Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture), Result) Then Return 0
            Return Result
        End Function

        ' The letters and digits of the point-of-sale code and invoice number, upper case.
        Private Shared Function Digits(ByVal Text As String) As String
            Return New String(Text.Where(Function(C) Char.IsLetterOrDigit(C)).ToArray()).ToUpperInvariant()
        End Function
    End Class
End Namespace
