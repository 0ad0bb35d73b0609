' Sends text messages and documents through the service at My.Settings.WhatsAppUltraMsg_Url by
' posting form-encoded fields. WhatsApp_Text checks the number with check4validnumber first and
' returns either the server's reply or an error text to its caller. Whatsapp_Doc sends without
' that check and shows the outcome in message boxes. Both put the +92 prefix before a number given
' without its leading zero. Both then write the body, close the request stream and read the reply.
Imports System.Net
Imports System.IO
Imports System.Text
Imports DORNEMEX.Common

Partial Module Common
    ''' <summary>
    ''' Accepts only ten characters that begin 300 to 349, e.g. "3121234567"; a length of 0 or 11,
    ''' such as "03121234567", returns False, and any other length or prefix also returns False
    ''' because the result is never assigned. Only the first three characters are checked, not that
    ''' the rest are digits.
    ''' </summary>
    Public Function check4validnumber(ByVal mobnumber As String) As Boolean
        If mobnumber.Length = 0 Or mobnumber.Length = 11 Then
            check4validnumber = False
        ElseIf mobnumber.Length = 10 Then
            If (mobnumber.StartsWith("300") Or mobnumber.StartsWith("301") Or mobnumber.StartsWith("302") Or mobnumber.StartsWith("303") Or mobnumber.StartsWith("304") Or mobnumber.StartsWith("305") Or mobnumber.StartsWith("306") Or mobnumber.StartsWith("307") Or mobnumber.StartsWith("308") Or mobnumber.StartsWith("309") Or mobnumber.StartsWith("310") Or mobnumber.StartsWith("311") Or mobnumber.StartsWith("312") Or mobnumber.StartsWith("313") Or mobnumber.StartsWith("314") Or mobnumber.StartsWith("315") Or mobnumber.StartsWith("316") Or mobnumber.StartsWith("317") Or mobnumber.StartsWith("318") Or mobnumber.StartsWith("319") Or mobnumber.StartsWith("320") Or mobnumber.StartsWith("321") Or mobnumber.StartsWith("322") Or mobnumber.StartsWith("323") Or mobnumber.StartsWith("324") Or mobnumber.StartsWith("325") Or mobnumber.StartsWith("326") Or mobnumber.StartsWith("327") Or mobnumber.StartsWith("328") Or mobnumber.StartsWith("329") Or mobnumber.StartsWith("330") Or mobnumber.StartsWith("331") Or mobnumber.StartsWith("332") Or mobnumber.StartsWith("333") Or mobnumber.StartsWith("334") Or mobnumber.StartsWith("335") Or mobnumber.StartsWith("336") Or mobnumber.StartsWith("337") Or mobnumber.StartsWith("338") Or mobnumber.StartsWith("339") Or mobnumber.StartsWith("340") Or mobnumber.StartsWith("341") Or mobnumber.StartsWith("342") Or mobnumber.StartsWith("343") Or mobnumber.StartsWith("344") Or mobnumber.StartsWith("345") Or mobnumber.StartsWith("346") Or mobnumber.StartsWith("347") Or mobnumber.StartsWith("348") Or mobnumber.StartsWith("349")) Then
                check4validnumber = True
            Else
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Returns a String: an invalid number gives False turned into the text "False", a failed
    ''' connection gives one of two error texts, and otherwise the result is the server's reply
    ''' body.
    ''' </summary>
    Public Function WhatsApp_Text(ByVal MobileNumber As String, MessageText As String) As String
        If check4validnumber(MobileNumber) = False Then
            WhatsApp_Text = False
        Else
            Dim request As WebRequest = WebRequest.Create(My.Settings.WhatsAppUltraMsg_Url & "YOUR_INSTANCE_ID/messages/chat")
            request.Method = "POST"

            ' The +92 prefix is added here, so "3001234567" is sent as "+923001234567".
            ' MessageText is URL-encoded before it is appended.
            Dim postData As String = "token=YOUR_API_TOKEN&to=" & "+92" & MobileNumber & "&body=" & WebUtility.UrlEncode(MessageText)
            ' ContentLength is taken from the UTF-8 byte count, not from the string length,
            ' because the request must declare exactly the bytes written.
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(postData)

            request.ContentType = "application/x-www-form-urlencoded"

            request.ContentLength = byteArray.Length

            Dim dataStream As Stream
            Try
                dataStream = request.GetRequestStream()
            Catch
                ' This text differs from the later "No Internet Connectivity", so a caller that
                ' checks the result must allow for both.
                WhatsApp_Text = "No internet connection"
                Exit Function
            End Try


            dataStream.Write(byteArray, 0, byteArray.Length)

            ' The request stream is closed before GetResponse sends the request; the reader, the
            ' response stream and the response are closed once the reply is read.
            dataStream.Close()
            Dim response As WebResponse
            ' An error status from the server still returns the server's reply; any other
            ' failure from GetResponse ends up here and gets the same message.
            Try
                response = request.GetResponse()
            Catch ex As WebException When ex.Response IsNot Nothing
                response = ex.Response
            Catch
                WhatsApp_Text = "No Internet Connectivity"
                Exit Function
            End Try


            dataStream = response.GetResponseStream()

            Dim reader As New StreamReader(dataStream)

            Dim responseFromServer As String = reader.ReadToEnd()

            WhatsApp_Text = responseFromServer
            reader.Close()
            dataStream.Close()
            response.Close()
        End If

    End Function
    Public Sub Whatsapp_Doc(ByVal Doc2Attach As String, ByVal PdfName As String, ByVal NumberWithoutZero As String, Instance As String, Token As String)
        ' Instance and Token come from the caller, and NumberWithoutZero does not go through
        ' check4validnumber here.
        Dim request As WebRequest = WebRequest.Create(My.Settings.WhatsAppUltraMsg_Url & Instance & "/messages/document")
        request.Method = "POST"

        ' The file name and the document value are URL-encoded, and the caption is fixed text.
        Dim postData As String = "token=" & Token & "&to=" & "+92" & NumberWithoutZero & "&filename=" & WebUtility.UrlEncode(PdfName) & "&document=" & WebUtility.UrlEncode(Doc2Attach) & "&caption=Fabrikam Books Accounting Software 555-0100"
        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(postData)

        request.ContentType = "application/x-www-form-urlencoded"

        request.ContentLength = byteArray.Length

        Dim dataStream As Stream
        Try
            dataStream = request.GetRequestStream()
        Catch
            ' Failures are shown to the user, and the Sub returns without any result for the
            ' caller.
            MsgBox("No internet connection", MsgBoxStyle.Critical)
            Exit Sub
        End Try


        dataStream.Write(byteArray, 0, byteArray.Length)

        dataStream.Close()
        Dim response As WebResponse
        Try
            response = request.GetResponse()
        Catch ex As WebException When ex.Response IsNot Nothing
            response = ex.Response
        Catch
            MsgBox("No Internet Connectivity", MsgBoxStyle.Critical)
            Exit Sub
        End Try


        dataStream = response.GetResponseStream()

        Dim reader As New StreamReader(dataStream)

        Dim responseFromServer As String = reader.ReadToEnd()

        ' The raw reply body is shown in a message box, whether it came with a success or an error
        ' status.
        MsgBox(responseFromServer)
        reader.Close()
        dataStream.Close()
        response.Close()
    End Sub

End Module
