' Sends one file over TCP as a single framed message, and runs a background receiver that saves
' each incoming payload into a configured folder. The constructor loads that folder and the port
' from a database row, and both sending and receiving use that port. A frame is a 4-byte name
' length from BitConverter, then the ASCII file name, then the raw file bytes.
' StartFileReceivingServer binds the listening socket once, and the worker's completion handler
' restarts the receive loop, so each worker run handles one connection. curMsg holds the latest
' status text for callers to read.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Public Class WinsockFileTransfer
    Dim sock As Socket
    Dim SaveInFolder As String
    Dim Port As Integer
    ''' <summary>
    ''' Overwritten at each step of sending or receiving, so it shows only the most recent step.
    ''' </summary>
    Public curMsg As String = "Idle"
    Dim ipEnd As IPEndPoint

    ''' <summary>
    ''' If the query returns several rows, the last row's values win; with no rows SaveInFolder
    ''' stays Nothing and Port stays 0.
    ''' </summary>
    Sub New(ByVal FiscalYear_Id As Integer, ByVal Company_Id As Integer, ByVal FileServerVouchertype_id As Integer)
        Dim dt As DataSet = Common.MyDataSet("select * from vouchertype_fileserver where company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_Id & " and vouchertype_id=" & FileServerVouchertype_id, "vouchertype_fileserver")
        For Each itmValue As DataRow In dt.Tables(0).Rows
            SaveInFolder = itmValue("SaveInFolder")
            Port = itmValue("Port")
        Next
    End Sub
    ''' <summary>
    ''' Closes only the listening socket created by StartFileReceivingServer; SendFile closes its
    ''' own sockets.
    ''' </summary>
    Sub dispose()
        If sock IsNot Nothing Then
            If sock.Connected Then sock.Shutdown(SocketShutdown.Both)
            sock.Close()
        End If
    End Sub
    Sub SendFile(ByVal fileName As String, ByVal TargetIP As String)
        Dim clientSock As Socket = Nothing
        Try
            Dim clientEnd As IPEndPoint
            Dim ipHostInfo() As IPAddress = Dns.GetHostAddresses(TargetIP)
            clientEnd = New IPEndPoint(ipHostInfo(0), Port)
            clientSock = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.IP)
            Dim folder As String = ""
            ' Splits the path at its last slash: "C:\a\b.txt" becomes folder "C:/a/" and fileName
            ' "b.txt", so only the bare name is sent while folder plus name is still used to read
            ' the file.
            fileName = fileName.Replace("\", "/")
            While fileName.IndexOf("/") > -1
                folder += fileName.Substring(0, fileName.IndexOf("/") + 1)
                fileName = fileName.Substring(fileName.IndexOf("/") + 1)
            End While
            Dim fileNameByte() As Byte = Text.Encoding.ASCII.GetBytes(fileName)

            ' 870400 bytes is 850 × 1024, matching the message; oversized files are rejected
            ' before any connection is made.
            If New FileInfo(folder & fileName).Length > 870400 Then
                curMsg = "File size is more than 850kb, please try with small file."
                Exit Sub
            End If

            Dim fileData() As Byte

            curMsg = "Buffering ..."

            fileData = File.ReadAllBytes(folder & fileName)

            ' Frame size example: name "b.txt" (5 bytes) and a 100-byte file give 4 + 5 + 100 =
            ' 109 bytes.
            Dim clientData(4 + fileNameByte.Length + fileData.Length - 1) As Byte
            Dim fileNameLen() As Byte = BitConverter.GetBytes(fileNameByte.Length)
            fileNameLen.CopyTo(clientData, 0)
            fileNameByte.CopyTo(clientData, 4)
            fileData.CopyTo(clientData, 4 + fileNameByte.Length)

            curMsg = "Connection to server ..."
            clientSock.Connect(clientEnd)

            curMsg = "File sending..."
            clientSock.Send(clientData)

            curMsg = "Disconnecting..."
            ' Shutting down after Send ends the stream, which makes the receiver's Receive return
            ' 0 and stops its read loop.
            clientSock.Shutdown(SocketShutdown.Both)
            clientSock.Close()

            curMsg = "File transferred."
        Catch ex As Exception
            ' This compares the exact English message text, so a localized message falls to the
            ' generic branch.
            If ex.Message = "No connection could be made because the target machine actively refused it" Then
                curMsg = "File Sending fail. Because server not running."
            Else
                curMsg = "File Sending fail." & ex.Message
            End If
        Finally
            ' Also runs on the early Exit Sub for oversized files, so the unconnected socket is
            ' still closed.
            If clientSock IsNot Nothing Then clientSock.Close()
        End Try
    End Sub

    Sub StartFileReceivingServer()
        ' Binding happens once here, while Listen is called on every worker run in
        ' StartIteratingReceivingServer.
        ipEnd = New IPEndPoint(IPAddress.Any, Port)
        sock = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.IP)
        sock.Bind(ipEnd)

        Me.backgroundWorker1.WorkerReportsProgress = True
        AddHandler backgroundWorker1.DoWork, AddressOf backgroundWorker1_DoWork
        AddHandler backgroundWorker1.RunWorkerCompleted, AddressOf backgroundWorker1_RunWorkerCompleted
        AddHandler backgroundWorker1.ProgressChanged, AddressOf backgroundWorker1_ProgressChanged
        ' Without a folder the worker never starts, although the socket is already bound.
        If SaveInFolder IsNot Nothing AndAlso SaveInFolder.Length > 0 Then
            backgroundWorker1.RunWorkerAsync()
        Else
            MessageBox.Show("Please select file receiving path")
        End If
    End Sub

    Private backgroundWorker1 As New System.ComponentModel.BackgroundWorker
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        StartIteratingReceivingServer(SaveInFolder)
    End Sub
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' Restarting from the completion event makes the server accept one client per run and then
        ' wait for the next.
        If (SaveInFolder.Length > 0 And Not backgroundWorker1.IsBusy) Then
            backgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' ProgressChanged is raised through the worker's synchronization context, and each status
        ' line goes at the top of the alert list.
        mdiMain.Lst_Alerts.Items.Insert(0, CStr(e.UserState))
    End Sub
    Private Sub StartIteratingReceivingServer(ByVal ReceiveAtFolder As String)
        Dim clientSock As Socket = Nothing
        Dim bWrite As BinaryWriter = Nothing
        Try
            curMsg = "Starting..."
            sock.Listen(100)
            curMsg = "Running and waiting to receive file."
            backgroundWorker1.ReportProgress(0, curMsg & "-" & Now)

            clientSock = sock.Accept()

            ' The 5,120,000-byte buffer caps the frame size; the sender's 850 KB limit stays well
            ' under it.
            Dim clientData(1024 * 5000 - 1) As Byte

            Dim receivedBytesLen As Integer = 0
            Dim readLen As Integer
            Do
                ' Each Receive writes after the bytes already read, so partial TCP reads are
                ' joined in order until the peer closes or the buffer fills.
                readLen = clientSock.Receive(clientData, receivedBytesLen, clientData.Length - receivedBytesLen, SocketFlags.None)
                receivedBytesLen += readLen
            Loop While readLen > 0 AndAlso receivedBytesLen < clientData.Length

            curMsg = "Receiving data..."
            backgroundWorker1.ReportProgress(0, curMsg & "-" & Now)

            Dim fileNameLen As Integer = BitConverter.ToInt32(clientData, 0)
            ' Path.GetFileName drops any directory part of the sent name, so "x/../y.txt" yields
            ' "y.txt" and the file lands directly in ReceiveAtFolder.
            Dim fileName As String = Path.GetFileName(Text.Encoding.ASCII.GetString(clientData, 4, fileNameLen))
            If fileName.Length = 0 OrElse fileName = "." OrElse fileName = ".." Then
                Throw New InvalidDataException("Invalid file name.")
            End If

            bWrite = New BinaryWriter(File.Open(Convert.ToString(ReceiveAtFolder & Convert.ToString("/")) & fileName, FileMode.Create))

            ' The payload is everything after the header: for the 109-byte frame above, 109 - 4 -
            ' 5 = 100 bytes.
            bWrite.Write(clientData, 4 + fileNameLen, receivedBytesLen - 4 - fileNameLen)

            curMsg = "Saving file..."
            backgroundWorker1.ReportProgress(0, curMsg & "-" & Now)
            bWrite.Close()

            clientSock.Shutdown(SocketShutdown.Both)
            clientSock.Close()
            curMsg = "Reeived & Saved file; Server Stopped."
            backgroundWorker1.ReportProgress(0, curMsg & "-" & Now)
        Catch ex As Exception
            curMsg = "File Receving error." & ex.Message
            ' The error is shown and the worker still completes normally, so the completion
            ' handler starts listening again.
            MsgBox(curMsg)
        Finally
            If bWrite IsNot Nothing Then bWrite.Close()
            If clientSock IsNot Nothing Then clientSock.Close()
        End Try
    End Sub
End Class
