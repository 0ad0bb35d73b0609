' Provides machine-level lookups: the public IP address as reported by a web page named in
' settings, the clock of another LAN machine through the Windows net time command, and the
' processor id read through WMI. The functions are independent and share no state. HardwareInfo
' shows a message and ends the application when it fails, while the other two let exceptions from
' the request or from parsing reach the caller.
Imports System.Management
Imports System.Text.RegularExpressions

Module Common1
    ''' <summary>
    ''' Takes the first match of "Your IP address is ..." in the page, drops everything up to and
    ''' including the first "&gt;", then removes "&lt;/a&gt;", "&lt;/p&gt;" and spaces. A match such
    ''' as "Your IP address is &lt;a href=x&gt;ADDR&lt;/a&gt;&lt;/p&gt;" leaves ADDR. With no match,
    ''' matches(0) throws, and any leftover markup makes IPAddress.Parse throw.
    ''' </summary>
    Public Function GetExternalIP() As System.Net.IPAddress
        Dim client As New System.Net.WebClient
        Dim ipReply As String = client.DownloadString(My.Settings.ExternalIP_Url)
        Dim strPattern As String = "Your IP address is (.+)"
        Dim matches As MatchCollection = Regex.Matches(ipReply, strPattern)
        Dim rtnstr As String = matches(0).ToString()
        rtnstr = rtnstr.Remove(0, InStr(rtnstr, ">"))
        rtnstr = rtnstr.Replace("</a>", "")
        rtnstr = rtnstr.Replace("</p>", "")
        rtnstr = rtnstr.Replace(" ", "")
        Return (System.Net.IPAddress.Parse(rtnstr))
    End Function
    ''' <summary>
    ''' Runs net time against the named machine in a hidden window, waits for it to finish and reads
    ''' only the first line of its output.
    ''' </summary>
    Public Function GetLANMachineDateTime(ByVal RemoteMachineName As String) As DateTime
        Dim myProcess As New Process
        Dim myProcessStartInfo As New ProcessStartInfo
        Dim NetResults As String
        Dim StrDate As String

        ' Start preparing to call the Net commad
        ' Call Net and get the give server date and time

        myProcessStartInfo.FileName = "C:\WINDOWS\system32\net.exe"
        myProcessStartInfo.Arguments = "time \\" & RemoteMachineName
        myProcessStartInfo.RedirectStandardOutput = True
        myProcessStartInfo.UseShellExecute = False
        myProcessStartInfo.CreateNoWindow = True

        myProcess = Process.Start(myProcessStartInfo)

        myProcess.WaitForExit()

        NetResults = myProcess.StandardOutput.ReadLine
        myProcess.StandardOutput.Dispose()
        myProcess.Dispose()

        ' If the response holds a valid date and time, return it, else return 1/1/1901
        ' Response shoud be in this form:  Current time at \\Machinename is 11/28/2008 1:02 PM
        'Or
        'Current time at \\machinename is n/a.
        StrDate = Mid(NetResults, InStr(NetResults, " is ") + 4)
        ' The date is read after the first " is ". When that text is absent, InStr gives 0, so Mid
        ' starts at character 4 and IsDate fails. Either string is converted to DateTime on
        ' return, so the caller receives the fallback as a date.
        If IsDate(StrDate) Then

            Return (StrDate)
        Else
            Return ("1/1/1901")
        End If
    End Function


    ''' <summary>
    ''' Queries Win32_Processor and returns the ProcessorId of the first processor that reports a
    ''' non-empty one; the result is Nothing when none does.
    ''' </summary>
    Public Function HardwareInfo() As String


        Dim objdata(50, 3) As Object
        Dim cnt As Integer
        Dim MoreData As Boolean
        Dim ClassItem As String = "Win32_Processor"

        Dim objMOS As ManagementObjectSearcher = New ManagementObjectSearcher("select * from " & ClassItem)
        Dim objMOC As ManagementObjectCollection = Nothing

        MoreData = True
        Try
            objMOC = objMOS.Get()
            For Each mo As ManagementObject In objMOC

                ' End terminates the whole application, not just this call.
                If mo.Properties.Count <= 0 Then
                    MessageBox.Show("No Information Available", "No Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End
                End If

                For Each pd As PropertyData In mo.Properties
                    If pd.Name = "ProcessorId" Then
                        objdata(cnt, 0) = pd.Name

                        ' MoreData is always True here, so a missing or empty value skips to the
                        ' next property without using a row of objdata.
                        If Not pd.Value Is Nothing AndAlso Not pd.Value.ToString() = "" Then
                            Dim TypeName As [String] = pd.Value.GetType().ToString()
                            ' Array values get a space after each item, so {1, 2} becomes "1 2 ".
                            If TypeName = "System.String[]" Then
                                Dim sData As String() = DirectCast(pd.Value, String())
                                Dim Str As String = ""
                                For Each st As String In sData
                                    Str += st & " "
                                Next
                                objdata(cnt, 1) = Str
                            ElseIf TypeName = "System.UInt16[]" Then
                                Dim sData As UInt16() = DirectCast(pd.Value, UInt16())
                                Dim Str As String = ""
                                For Each st As UInt16 In sData
                                    Str += st.ToString() & " "
                                Next
                                objdata(cnt, 1) = Str
                            Else
                                objdata(cnt, 1) = pd.Value.ToString()
                            End If
                        ElseIf Not MoreData Then
                            objdata(cnt, 1) = "No Information available"
                        Else
                            Continue For
                        End If
                        cnt = cnt + 1
                    End If
                Next
                mo.Dispose()
            Next
            ' Only the first stored value is returned; the Finally block still disposes the
            ' collection and the searcher.
            Return objdata(0, 1)
        Catch Exp As Exception
            ' Any WMI failure is shown to the user, and then End terminates the application.
            MessageBox.Show("can't get data because of the followeing error " & vbLf & Exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        Finally
            If objMOC IsNot Nothing Then objMOC.Dispose()
            objMOS.Dispose()
        End Try

    End Function


End Module
