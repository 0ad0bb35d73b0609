' Stands in for the outside services the program calls over the network (see stubs/local.config,
' which points the program's address settings here): run as `mono Stubs.exe serve [folder]`, it
' serves on 127.0.0.1 the courier's web service (CourierService), the SMS gateway of the
' invoices' SmsGateway template (SmsGateway), the tax authority's fiscal service (FiscalService)
' on HTTP port 8731, and the backup mailer's SMTP server (SmtpServer) on port 2525. What they
' receive is kept in the folder (default: <temp>/dornemex-stand-ins).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Namespace StandIns
    Public Module Serve
        Public Const HttpPort As Integer = 8731
        Public Const SmtpPort As Integer = 2525

        Public Function Main(ByVal Args As String()) As Integer
            If Args.Length = 0 OrElse Args(0) <> "serve" Then
                Console.Error.WriteLine("usage: Stubs.exe serve [folder]")
                Return 2
            End If
            Dim Folder As String = If(Args.Length > 1, Args(1), Path.Combine(Path.GetTempPath(), "dornemex-stand-ins"))
            Directory.CreateDirectory(Folder)
            Dim Listener As New HttpListener()
            Listener.Prefixes.Add("http://127.0.0.1:" & HttpPort & "/")
            Try
                Listener.Start()
            Catch ex As Exception
                Console.WriteLine("Stubs: port " & HttpPort & " is taken (" & ex.Message & "); the stand-ins already running there serve.")
                Return 0
            End Try
            Dim Smtp As New SmtpServer(Path.Combine(Folder, "mail"))
            Dim SmtpThread As New Thread(AddressOf Smtp.Run) With {.IsBackground = True}
            SmtpThread.Start()
            Dim Courier As New CourierService(Path.Combine(Folder, "courier"), "http://127.0.0.1:" & HttpPort & "/courier/")
            Dim Sms As New SmsGateway(Path.Combine(Folder, "sms"))
            Dim Fiscal As New FiscalService(Path.Combine(Folder, "fiscal"))
            Console.WriteLine("Stubs: serving on 127.0.0.1:" & HttpPort & " (HTTP) and :" & SmtpPort & " (SMTP), data in " & Folder)
            While True
                Dim Context As HttpListenerContext = Listener.GetContext()
                Try
                    Dim Request As HttpListenerRequest = Context.Request
                    Dim Body As String = ""
                    If Request.HasEntityBody Then
                        Using Reader As New StreamReader(Request.InputStream, Encoding.UTF8)
                            Body = Reader.ReadToEnd()
                        End Using
                    End If
                    Dim Route As String = Request.Url.AbsolutePath
                    Dim Reply As Answer
                    If Route.StartsWith("/courier/") Then
                        Reply = Courier.Handle(Route.Substring("/courier/".Length), Request.QueryString, Body)
                    ElseIf Route.StartsWith("/sms/") Then
                        Reply = Sms.Handle(Request.QueryString)
                    ElseIf Route = "/api/IMSFiscal/GetInvoiceNumberByModel" AndAlso Request.HttpMethod = "POST" Then
                        Reply = Fiscal.Handle(Body)
                    Else
                        Reply = New Answer(404, "text/plain", "Not found: " & Route)
                    End If
                    Send(Context.Response, Reply)
                Catch ex As Exception
                    Try
                        Send(Context.Response, New Answer(500, "text/plain", ex.Message))
                    Catch
                    End Try
                End Try
            End While
            Return 0
        End Function

        Private Sub Send(ByVal Response As HttpListenerResponse, ByVal Reply As Answer)
            Dim Bytes As Byte() = Encoding.UTF8.GetBytes(Reply.Text)
            Response.StatusCode = Reply.Status
            Response.ContentType = Reply.ContentType & "; charset=utf-8"
            Response.ContentLength64 = Bytes.Length
            Response.OutputStream.Write(Bytes, 0, Bytes.Length)
            Response.OutputStream.Close()
        End Sub

        ' Reads a form body (name=value&..., each name and value escaped) as the program sends it.
        Public Function FormFields(ByVal Body As String) As Specialized.NameValueCollection
            Dim Fields As New Specialized.NameValueCollection()
            For Each Pair As String In Body.Split("&"c)
                If Pair = "" Then Continue For
                Dim At As Integer = Pair.IndexOf("="c)
                If At < 0 Then
                    Fields(Uri.UnescapeDataString(Pair)) = ""
                Else
                    Fields(Uri.UnescapeDataString(Pair.Substring(0, At))) = Uri.UnescapeDataString(Pair.Substring(At + 1).Replace("+", " "))
                End If
            Next
            Return Fields
        End Function
    End Module

    ' What a stand-in answers: HTTP status, content type and text.
    Public Class Answer
        Public ReadOnly Status As Integer
        Public ReadOnly ContentType As String
        Public ReadOnly Text As String
        Public Sub New(ByVal Status As Integer, ByVal ContentType As String, ByVal Text As String)
            Me.Status = Status
            Me.ContentType = ContentType
            Me.Text = Text
        End Sub
    End Class
End Namespace
