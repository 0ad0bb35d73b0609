' Start the program: connect, log in, the main window and its menu, change password.
Public Class StartTests
    <Fact>
    Public Sub WrongDatabasePasswordShowsTheProgramsErrorBox()
        Dim Output As String = Run("connect", "wrong")
        Assert.Matches("MSG: .*(denied|failed)", Output)
        Assert.DoesNotContain("MAIN:", Output)
    End Sub

    <Fact>
    Public Sub AdminLogsInAndTheMenuFills()
        Dim Output As String = Run("login", "admin", "admin", "quit")
        Assert.Matches("MAIN: menu [1-9]", Output)
    End Sub

    <Fact>
    Public Sub WrongPasswordAndEmptyUserAreRefused()
        MakeUser("t_wrong", "right", Today.AddDays(30))
        Assert.Contains("MSG: Invalid Application Access Credentials", Run("login", "t_wrong", "wrong"))
        Assert.Contains("MSG: Enter User Id", Run("login", "", "x"))
    End Sub

    <Fact>
    Public Sub ExpiredUserIsRefusedButAdminIsExempt()
        MakeUser("t_expired", "pw", Today.AddDays(-1))
        Dim Output As String = Run("login", "t_expired", "pw")
        Assert.Contains("MSG: Validty Expired", Output)
        Assert.DoesNotContain("MAIN:", Output)
        Dim AdminValidity As String = Scalar("select Valid_Upto from users where user_name='admin'")
        Scalar("update users set Valid_Upto=@p0 where user_name='admin'", Global.DORNEMEX.AES_Encrypt(Global.DORNEMEX.MySqlDateTime(Today.AddDays(-1)), "admin"))
        Try
            Assert.Matches("MAIN: menu [1-9]", Run("login", "admin", "admin", "quit"))
        Finally
            Scalar("update users set Valid_Upto=@p0 where user_name='admin'", AdminValidity)
        End Try
    End Sub

    <Fact>
    Public Sub UserOutsideWorkingHoursIsRefused()
        MakeUser("t_hours", "pw", Today.AddDays(30), ", WorkingHours_Enabled=1, Monday_Working=1, Tuesday_Working=1, Wednesday_Working=1, Thursday_Working=1, Friday_Working=1, Saturday_Working=1, Sunday_Working=1, WorkingHours_Start='00:00:00', WorkingHours_End='00:00:01'")
        Dim Output As String = Run("login", "t_hours", "pw")
        Assert.Contains("MSG: Invalid working hours", Output)
        Assert.DoesNotContain("MAIN:", Output)
    End Sub

    <Fact>
    Public Sub MenuItemOpensItsScreenAndTheHeartbeatAndQuitWriteTheSession()
        MakeUser("t_menu", "pw", Today.AddDays(30))
        Scalar("update users set LastPingged_At='2000-01-01' where user_name='t_menu'")
        Dim Output As String = Run("login", "t_menu", "pw", "open", "Change Password", "ping", "quit")
        Assert.Contains("OPEN: Frm_ChangePassword" & vbLf, Output)
        Assert.Contains("LISTED: Change Password", Output)
        Assert.True(CDate(Scalar("select LastPingged_At from users where user_name='t_menu'")) > Today.AddDays(-1))
        Assert.Equal(0, CInt(Scalar("select Logged_In from users where user_name='t_menu'")))
        Assert.DoesNotContain("DONE", Output)
    End Sub

    <Fact>
    Public Sub ChangedPasswordLogsIn()
        MakeUser("t_change", "old", Today.AddDays(30))
        Dim Output As String = Run("login", "t_change", "old", "open", "Change Password", "password", "new", "quit")
        Assert.Contains("MSG: Password changed successfully", Output)
        Assert.Matches("MAIN: menu [1-9]", Run("login", "t_change", "new"))
        Assert.Contains("MSG: Invalid Application Access Credentials", Run("login", "t_change", "old"))
    End Sub

    ' Hide Menu, then Close of the only open screen, shows the side menu again: after the
    ' login only the main window and its screens count among the open forms.
    Public Shared Sub HideMenuThenClose()
        Dim F As Frm_COA = Screen(Of Frm_COA)()
        Press(F.Cmd_ShowMenu)
        Console.WriteLine("MENU: " & App.mdiMain.Panel1.Visible)
        F.tb_Close.PerformClick() : Pump()
        Console.WriteLine("MENU: " & App.mdiMain.Panel1.Visible)
    End Sub

    <Fact>
    Public Sub HideMenuThenCloseBringsTheMenuBack()
        Assert.Contains("MENU: False" & vbLf & "MENU: True" & vbLf, Run("login", "admin", "admin", "open", "Chart of Accounts", "call", "StartTests.HideMenuThenClose", "quit"))
    End Sub

    ' An exception that escapes a screen's event handler (here the invoice's print preview,
    ' which Mono cannot hand to a viewer) shows the exception dialog, and the program goes on when
    ' the user picks Ignore.
    Public Shared Sub PrintPreviewFailsWithAMessage()
        RemoveHandler Application.ThreadException, AddressOf Program.Unhandled
        ' Opened in a main window as wide as the screen, as the window manager shows it (the
        ' toolbar's Print is otherwise in its overflow, where a click does not reach it).
        Dim F As Frm_SaleTaxInvoice4 = TradesTests.OpenOnFullScreen(Of Frm_SaleTaxInvoice4)("Sale Invoice")
        Invoice4Tests.MakeInvoice(F, "Alpha", "PO-26", "Widget:1")
        Dim Before As Integer = Messages.Count
        Click(F.Tb_Print)
        WaitFor(Function() Messages.Count > Before)
        Pump(0.5)
        Console.WriteLine("GOES ON: " & F.Visible & " " & App.mdiMain.Visible)
    End Sub

    <Fact>
    Public Sub AnErrorInAScreenShowsItsMessageAndTheProgramGoesOn()
        Invoice4Tests.MakeData()
        Dim Output As String = Run("login", "admin", "admin", "call", "StartTests.PrintPreviewFailsWithAMessage", "quit")
        Assert.Matches("MSG: (Access denied|Cannot find the specified file)" & vbLf & "GOES ON: True True", Output)
    End Sub
End Class
