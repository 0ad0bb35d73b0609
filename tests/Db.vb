Imports MySql.Data.MySqlClient

' The test database (made from db/ by the README's test command) and the child runs of the program.
Friend Module Db
    Public Function Connection() As MySqlConnection
        Dim C As New MySqlConnection("server=127.0.0.1;uid=" & DbUser & ";pwd=" & DbPassword & ";database=" & Database & ";CharacterSet=utf8;Pooling=false;Allow User Variables=true")
        C.Open()
        Return C
    End Function

    Public Function Scalar(ByVal Sql As String, ParamArray Values As Object()) As Object
        Using C As MySqlConnection = Connection(), Cmd As New MySqlCommand(Sql, C)
            For I As Integer = 0 To Values.Length - 1
                Cmd.Parameters.AddWithValue("@p" & I, Values(I))
            Next
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ' The id that the program would give the next row of Table (it numbers rows as max + 1): a row
    ' that a test writes by SQL takes it (and Base + 1, + 2 ... for more rows written at once), so
    ' that no row made by a screen, in this test or another, can stand under the same id.
    Public Function NextId(ByVal Table As String, ByVal Column As String) As Long
        Return CLng(Scalar("select ifnull(max(" & Column & "),0)+1 from " & Table))
    End Function

    ' A new application user made like the seeded admin (same bounds and rights), with its own
    ' name, password and validity, stored as the program stores them. SetColumns are the user's
    ' settings of Users and Rights (working hours, backup e-mail, point of sale); the backup's
    ' method, FTP, folder and ping time no screen sets.
    Public Sub MakeUser(ByVal Name As String, ByVal Password As String, ByVal ValidUpto As Date, Optional ByVal SetColumns As String = "")
        Scalar("delete from rights where user_id in (select user_id from users where user_name=@p0)", Name)
        Scalar("delete from users where user_name=@p0", Name)
        Dim Id As Long = NextId("users", "user_id")
        Scalar("create temporary table u select * from users where user_name='admin'; " &
               "update u set user_id=@p0, user_name=@p1, password=@p2, Valid_Upto=@p3, Logged_In=0" & SetColumns & "; " &
               "insert into users select * from u; " &
               "set @r=(select max(right_id) from rights); " &
               "insert into rights (right_id, user_id, module_id, accesstype_id) select @r:=@r+1, @p0, module_id, accesstype_id from rights where user_id=(select user_id from users where user_name='admin')",
               Id, Name, Global.DORNEMEX.AES_Encrypt(Password, "YOUR_AES_KEY"), Global.DORNEMEX.AES_Encrypt(Global.DORNEMEX.MySqlDateTime(ValidUpto), Name))
    End Sub

    ' Runs the program from its start in a child process with the given steps (see Program); a run
    ' that libgdiplus stopped (exit code 3, see Program) is repeated once.
    Public Function Run(ParamArray Steps As String()) As String
        Dim ExitCode As Integer
        Dim Output As String = RunOnce(Steps, ExitCode)
        ' A run that ended abnormally leaves its user logged in: released, so that the next runs log in.
        If ExitCode <> 0 Then Scalar("update users set Logged_In=0")
        If ExitCode <> 3 Then Return Output
        Return RunOnce(Steps, ExitCode)
    End Function

    Private Function RunOnce(ByVal Steps As String(), ByRef ExitCode As Integer) As String
        Dim Info As New ProcessStartInfo("mono", """" & GetType(Db).Assembly.Location & """ " & String.Join(" ", Steps.Select(Function(S) """" & S & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using P As Process = Process.Start(Info)
            ' A run that hangs is ended after ten minutes (its test then fails on what it printed),
            ' and its login is released so that the next runs can log in.
            ' Both pipes are read (a full one would block the child); a run that hangs, ends
            ' abnormally or reports an error is printed whole to the runner's output.
            Dim Output As Threading.Tasks.Task(Of String) = P.StandardOutput.ReadToEndAsync()
            Dim Errors As Threading.Tasks.Task(Of String) = P.StandardError.ReadToEndAsync()
            Dim Ended As Boolean = P.WaitForExit(600000)
            If Not Ended Then
                P.Kill()
                Scalar("update users set Logged_In=0")
            End If
            If Not Ended OrElse P.ExitCode <> 0 OrElse Output.Result.Contains("ERROR:") OrElse Output.Result.Contains("UNHANDLED:") Then
                Console.WriteLine("RUN " & String.Join(" ", Steps) & If(Ended, " (exit " & P.ExitCode & ")", " (killed)") & ":" & vbLf & Output.Result & Errors.Result)
            End If
            ExitCode = If(Ended, P.ExitCode, -1)
            Return Output.Result
        End Using
    End Function
End Module
