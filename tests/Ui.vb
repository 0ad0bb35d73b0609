Imports System.Reflection

' Drives the program's own windows inside the test process: pumps the message loop, answers the
' message boxes it shows (recording their text) and logs in through Frm_Connect and
' Connect_to_Application as a user would.
Friend Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of MsgBoxResult)
    Private Watcher As Timer

    ' The program's own default form instances (its My.Forms).
    Public ReadOnly Property App As Global.DORNEMEX.My.MyProject.MyForms
        Get
            Return Global.DORNEMEX.My.MyProject.Forms
        End Get
    End Property

    Public Const DbUser As String = "dornemex"
    Public Const DbPassword As String = "YOUR_DB_PASSWORD"

    Public ReadOnly Property Database As String
        Get
            Return If(Environment.GetEnvironmentVariable("DORNEMEX_DB"), "retailer-basic")
        End Get
    End Property

    ' Pumps the message loop until the condition holds or the time runs out.
    Public Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Double = 20) As Boolean
        Dim Limit As Date = Now.AddSeconds(Seconds)
        StartWatcher()
        Do
            Application.DoEvents()
            If Condition() Then Return True
            Threading.Thread.Sleep(20)
        Loop While Now < Limit
        Return False
    End Function

    Public Sub Pump(Optional ByVal Seconds As Double = 0.3)
        WaitFor(Function() False, Seconds)
    End Sub

    ' Runs the action once the condition holds, from inside whatever modal loop is running then.
    Public Sub WhenReady(ByVal Condition As Func(Of Boolean), ByVal Action As Action)
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               If Condition() Then
                                   T.Stop()
                                   Action()
                               End If
                           End Sub
        T.Start()
    End Sub

    Private Sub StartWatcher()
        If Watcher IsNot Nothing Then Exit Sub
        Watcher = New Timer With {.Interval = 100}
        AddHandler Watcher.Tick, AddressOf AnswerMessageBoxes
        Watcher.Start()
    End Sub

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            ' The exception dialog (see the program's ApplicationEvents): its message, then Ignore.
            If TypeOf F Is ThreadExceptionDialog AndAlso F.Visible Then
                Messages.Add(CType(F.GetType.GetField("e", Flags).GetValue(F), Exception).Message)
                Console.WriteLine("MSG: " & Messages.Last)
                F.DialogResult = DialogResult.Ignore
            End If
            If F.GetType.Name <> "MessageBoxForm" OrElse Not F.Visible Then Continue For
            Messages.Add(CStr(F.GetType.GetField("msgbox_text", Flags).GetValue(F)))
            Console.WriteLine("MSG: " & Messages.Last)
            Dim Buttons As MessageBoxButtons = F.GetType.GetField("msgbox_buttons", Flags).GetValue(F)
            If Answers.Count > 0 Then
                F.DialogResult = Answers.Dequeue
            ElseIf Buttons = MessageBoxButtons.OK Then
                F.DialogResult = DialogResult.OK
            ElseIf Buttons = MessageBoxButtons.YesNo OrElse Buttons = MessageBoxButtons.YesNoCancel Then
                F.DialogResult = DialogResult.Yes
            Else
                F.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ' Clicks a control as the user does, also where it sits on a folded panel.
    Public Sub Press(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    ' Clicks a tool-strip button with the mouse: the move, press and release are posted to the strip's
    ' window and dispatched by the message loop, as X's are.
    Public Sub Click(ByVal Target As ToolStripItem)
        Dim XplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim Msg As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
        Dim Post As MethodInfo = XplatUI.GetMethod("PostMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, {GetType(IntPtr), Msg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
        Dim At As New IntPtr((Target.Bounds.Top + Target.Height \ 2) << 16 Or (Target.Bounds.Left + Target.Width \ 2))
        Post.Invoke(Nothing, {Target.Owner.Handle, [Enum].ToObject(Msg, &H200), IntPtr.Zero, At})
        Post.Invoke(Nothing, {Target.Owner.Handle, [Enum].ToObject(Msg, &H201), New IntPtr(1), At})
        Post.Invoke(Nothing, {Target.Owner.Handle, [Enum].ToObject(Msg, &H202), IntPtr.Zero, At})
    End Sub

    ' Types one key into a control.
    Public Sub Key(ByVal Target As Control, ByVal KeyChar As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {New KeyPressEventArgs(KeyChar)})
        Pump(0.1)
    End Sub

    ' The open screen of the given class (the one the menu opened).
    Public Function Screen(Of T As Form)() As T
        WaitFor(Function() App.mdiMain.MdiChildren.OfType(Of T).Any(Function(F) F.Visible), 10)
        Return App.mdiMain.MdiChildren.OfType(Of T).First(Function(F) F.Visible)
    End Function

    ' Starts the main window (its Load opens Frm_Connect) and connects to this machine's server.
    Public Sub Connect(Optional ByVal Password As String = DbPassword)
        Messages.Clear()
        StartWatcher()
        App.mdiMain.Show()
        WaitFor(Function() App.Frm_Connect.Visible)
        With App.Frm_Connect
            .Txt_Server.Text = "127.0.0.1"
            .Txt_Id.Text = DbUser
            .Txt_Password.Text = Password
            .Txt_Database.Text = Database
        End With
    End Sub

    ' Connects, then logs in as the application user; returns when the login dialog has gone.
    Public Sub Login(ByVal User As String, ByVal Password As String)
        Connect()
        WhenReady(Function() App.Connect_to_Application.Visible,
                  Sub()
                      With App.Connect_to_Application
                          .Txt_Id.Text = User
                          .Txt_Password.Text = Password
                          Press(.OK)
                          If .Visible Then .Hide()
                      End With
                  End Sub)
        Press(App.Frm_Connect.OK)
        Pump()
    End Sub
End Module
