' Stands in for the SMTP server of the backup e-mail (settings BackupSmtp_Server, BackupSmtp_Port,
' BackupSmtp_Ssl; stubs/local.config points them here, port 2525, no TLS): it takes messages as an
' SMTP server does (EHLO/HELO, AUTH LOGIN or PLAIN, MAIL FROM, RCPT TO, DATA, RSET, NOOP, QUIT)
' and stores each accepted message as an .eml file in its folder, headed by its envelope
' (X-Envelope-From, X-Envelope-To, X-Auth-User).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace StandIns
    Public Class SmtpServer
        Private ReadOnly Folder As String
        Private Count As Integer

        Public Sub New(ByVal Folder As String)
            Me.Folder = Folder
            Directory.CreateDirectory(Folder)
        End Sub

        Public Sub Run()
            Dim Listener As New TcpListener(IPAddress.Loopback, Serve.SmtpPort)
            Try
                Listener.Start()
            Catch ex As Exception
                Console.WriteLine("Stubs: SMTP port " & Serve.SmtpPort & " is taken (" & ex.Message & ").")
                Return
            End Try
            While True
                Dim Client As TcpClient = Listener.AcceptTcpClient()
                Dim Session As New Thread(Sub() Talk(Client)) With {.IsBackground = True}
                Session.Start()
            End While
        End Sub

        Private Sub Talk(ByVal Client As TcpClient)
            Using Client
                Dim Stream As NetworkStream = Client.GetStream()
                Dim Reader As New StreamReader(Stream, Encoding.ASCII)
                Dim Writer As New StreamWriter(Stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                Dim From As String = Nothing, AuthUser As String = ""
                Dim Recipients As New List(Of String)
                Writer.WriteLine("220 127.0.0.1 stand-in SMTP ready")
                While True
                    Dim Line As String = Reader.ReadLine()
                    If Line Is Nothing Then Exit While
                    Dim Verb As String = Line.Split(" "c)(0).ToUpperInvariant()
                    Select Case Verb
                        Case "EHLO"
                            Writer.WriteLine("250-127.0.0.1")
                            Writer.WriteLine("250-AUTH LOGIN PLAIN")
                            Writer.WriteLine("250 8BITMIME")
                        Case "HELO"
                            Writer.WriteLine("250 127.0.0.1")
                        Case "AUTH"
                            Dim Parts As String() = Line.Split(" "c)
                            If Parts.Length > 1 AndAlso Parts(1).ToUpperInvariant() = "PLAIN" Then
                                Dim Token As String = If(Parts.Length > 2, Parts(2), Nothing)
                                If Token Is Nothing Then Writer.WriteLine("334 ") : Token = Reader.ReadLine()
                                Dim Fields As String() = Decode(Token).Split(ChrW(0))
                                AuthUser = If(Fields.Length > 1, Fields(1), "")
                                ' Any non-empty user name paired with any non-empty password is
                                ' answered 235 here, whereas a real SMTP server checks the pair
                                ' against its accounts. The password is not kept, and only the
                                ' user name reaches the X-Auth-User header.
                                Writer.WriteLine(If(AuthUser <> "" AndAlso Fields.Length > 2 AndAlso Fields(2) <> "", "235 Authenticated", "535 Authentication failed"))
                            ElseIf Parts.Length > 1 AndAlso Parts(1).ToUpperInvariant() = "LOGIN" Then
                                If Parts.Length > 2 Then
                                    AuthUser = Decode(Parts(2))
                                Else
                                    Writer.WriteLine("334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Username:")))
                                    AuthUser = Decode(Reader.ReadLine())
                                End If
                                Writer.WriteLine("334 " & Convert.ToBase64String(Encoding.ASCII.GetBytes("Password:")))
                                Dim Password As String = Decode(Reader.ReadLine())
                                ' As with PLAIN above, AUTH LOGIN succeeds whenever both decoded
                                ' values are non-empty, with no account lookup. Undecodable Base64
                                ' becomes "" in Decode, so it gets 535.
                                Writer.WriteLine(If(AuthUser <> "" AndAlso Password <> "", "235 Authenticated", "535 Authentication failed"))
                            Else
                                Writer.WriteLine("504 Unrecognized authentication type")
                            End If
                        Case "MAIL"
                            ' MAIL is accepted before any EHLO or HELO, and its address is taken
                            ' as given without any check.
                            From = Address(Line)
                            Recipients.Clear()
                            Writer.WriteLine("250 OK")
                        Case "RCPT"
                            If From Is Nothing Then
                                Writer.WriteLine("503 MAIL first")
                            Else
                                Recipients.Add(Address(Line))
                                Writer.WriteLine("250 OK")
                            End If
                        Case "DATA"
                            If Recipients.Count = 0 Then
                                Writer.WriteLine("503 RCPT first")
                                Continue While
                            End If
                            Writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                            Dim Message As New StringBuilder()
                            While True
                                Dim DataLine As String = Reader.ReadLine()
                                If DataLine Is Nothing OrElse DataLine = "." Then Exit While
                                If DataLine.StartsWith("..") Then DataLine = DataLine.Substring(1)
                                Message.Append(DataLine).Append(vbCrLf)
                            End While
                            Dim Name As String = DateTime.Now.ToString("yyyyMMdd_HHmmss") & "_" & Interlocked.Increment(Count) & ".eml"
                            ' Accepted messages are only written to the folder and never relayed
                            ' or delivered, unlike a real server.
                            File.WriteAllText(Path.Combine(Folder, Name), "X-Envelope-From: " & From & vbCrLf & "X-Envelope-To: " & String.Join(", ", Recipients) & vbCrLf & "X-Auth-User: " & AuthUser & vbCrLf & Message.ToString())
                            Writer.WriteLine("250 OK stored as " & Name)
                            From = Nothing
                            Recipients.Clear()
                        Case "RSET"
                            From = Nothing
                            Recipients.Clear()
                            Writer.WriteLine("250 OK")
                        Case "NOOP"
                            Writer.WriteLine("250 OK")
                        Case "QUIT"
                            Writer.WriteLine("221 Bye")
                            Exit While
                        Case Else
                            Writer.WriteLine("502 Command not implemented")
                    End Select
                End While
            End Using
        End Sub

        Private Shared Function Decode(ByVal Base64 As String) As String
            Try
                Return Encoding.UTF8.GetString(Convert.FromBase64String(If(Base64, "")))
            Catch
                Return ""
            End Try
        End Function

        ' The address of "MAIL FROM:<a@b>" or "RCPT TO:<a@b>".
        Private Shared Function Address(ByVal Line As String) As String
            Dim Start As Integer = Line.IndexOf("<"c), Finish As Integer = Line.IndexOf(">"c)
            If Start >= 0 AndAlso Finish > Start Then Return Line.Substring(Start + 1, Finish - Start - 1)
            Return Line.Substring(Line.IndexOf(":"c) + 1).Trim()
        End Function
    End Class
End Namespace
