Imports MySql.Data.MySqlClient

' The test assembly is also a small program: each test that needs a fresh start of DORNEMEX (the
' login ends the process on some refusals, Quit ends it) runs it in a child process with a list
' of steps, and reads what it prints.
Public Module Program
    ' A GDI+ error of libgdiplus (seen at random under Xvfb, late in a full run) comes back on
    ' every repaint of the control it hit, so the run could not go on: it prints the controls that
    ' can no longer be drawn and ends with code 3, which Db.Run repeats once.
    Friend Sub Unhandled(ByVal Sender As Object, ByVal E As Threading.ThreadExceptionEventArgs)
        Console.WriteLine("UNHANDLED: " & E.Exception.ToString)
        If E.Exception.Message.Contains("GDI+") Then
            For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                PrintUndrawable(F)
            Next
            Console.Out.Flush()
            Environment.Exit(3)
        End If
    End Sub

    Private Sub PrintUndrawable(ByVal C As Control)
        If Not C.Visible Then Return
        Try
            Using G As System.Drawing.Graphics = C.CreateGraphics()
                G.FillRectangle(System.Drawing.Brushes.White, 0, 0, 1, 1)
            End Using
        Catch X As Exception
            Console.WriteLine("UNDRAWABLE: " & C.Name & " (" & C.GetType.Name & ") " & C.Bounds.ToString & " in " & If(C.Parent Is Nothing, "-", C.Parent.Name) & ": " & X.Message)
        End Try
        For Each Child As Control In C.Controls
            PrintUndrawable(Child)
        Next
    End Sub

    Private Sub CancelFileDialogs()
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               For Each D As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.Visible AndAlso F.GetType.Name = "DialogForm").ToList
                                   CType(GetType(FileDialog).GetField("cancelButton", Flags).GetValue(D.GetType.GetField("owner", Flags).GetValue(D)), Button).PerformClick()
                               Next
                           End Sub
        T.Start()
    End Sub

    Public Function Main(ByVal Args As String()) As Integer
        ' An exception that escapes an event handler ends Mono's message loop when no handler is
        ' set (Windows offers Continue); the run goes on and prints it, with its stack.
        AddHandler Application.ThreadException, AddressOf Unhandled
        ' The program's start makes its application object first, which joins its events.
        Dim Framework As Object = Global.DORNEMEX.My.MyProject.Application
        Dim I As Integer = 0
        While I < Args.Length
            Select Case Args(I)
                Case "login"
                    Login(Args(I + 1), Args(I + 2)) : I += 3
                    Console.WriteLine("MAIN: " & If(App.mdiMain.TableLayoutPanel1.Visible, "menu " & App.mdiMain.Tvw_Menu.Nodes.Cast(Of TreeNode).Sum(Function(N) N.Nodes.Count), "no menu"))
                Case "open"
                    Dim Item As TreeNode = App.mdiMain.Tvw_Menu.Nodes.Cast(Of TreeNode).SelectMany(Function(N) N.Nodes.Cast(Of TreeNode)).First(Function(N) N.Text = Args(I + 1))
                    App.mdiMain.Tvw_Menu.SelectedNode = Item
                    Key(App.mdiMain.Tvw_Menu, Chr(13))
                    Pump(1)
                    For Each F As Form In App.mdiMain.MdiChildren
                        If F.Visible Then Console.WriteLine("OPEN: " & F.GetType.Name & If(F.CanFocus, "", " (disabled)"))
                    Next
                    For Each R As DataGridViewRow In App.mdiMain.Grd_OpenForms.Rows
                        Console.WriteLine("LISTED: " & R.Cells(1).Value)
                    Next
                    I += 2
                Case "openall"
                    ' Every screen of the menu in turn: what opened, and any message it showed. A
                    ' file dialog a screen shows as it loads (Restore from Zip) is cancelled, as a
                    ' user closes it; a screen that then closes itself is named by its window.
                    Dim Activated As New List(Of String)
                    AddHandler App.mdiMain.MdiChildActivate, Sub() If App.mdiMain.ActiveMdiChild IsNot Nothing Then Activated.Add(App.mdiMain.ActiveMdiChild.GetType.Name)
                    CancelFileDialogs()
                    For Each Item As TreeNode In App.mdiMain.Tvw_Menu.Nodes.Cast(Of TreeNode).SelectMany(Function(N) N.Nodes.Cast(Of TreeNode)).ToList
                        Messages.Clear() : Activated.Clear()
                        App.mdiMain.Tvw_Menu.SelectedNode = Item
                        Key(App.mdiMain.Tvw_Menu, Chr(13))
                        Pump(1)
                        Dim Opened As Form() = App.mdiMain.MdiChildren.Where(Function(F) F.Visible).ToArray
                        Dim Names As IEnumerable(Of String) = If(Opened.Length > 0, Opened.Select(Function(F) F.GetType.Name), Activated.Distinct)
                        Console.WriteLine("SCREEN: " & Item.Text & " -> " & String.Join(",", Names) & If(Messages.Count > 0, " | " & String.Join(" / ", Messages), ""))
                        For Each F As Form In Opened
                            F.Dispose()
                        Next
                    Next
                    I += 1
                Case "connect"
                    Connect(Args(I + 1)) : I += 2
                    Press(App.Frm_Connect.OK)
                    Pump()
                Case "password"
                    Dim F As Frm_ChangePassword = App.mdiMain.MdiChildren.OfType(Of Frm_ChangePassword).First
                    F.Txt_Password.Text = Args(I + 1) : F.Txt_ConfirmPassword.Text = Args(I + 1)
                    Press(F.Cmd_OK)
                    Pump() : I += 2
                Case "call"
                    ' A scenario of an area's tests (a Public Shared Sub of this assembly, named
                    ' Class.Method), run inside the program after the steps before it.
                    Dim Parts As String() = Args(I + 1).Split("."c)
                    Try
                        GetType(Program).Assembly.GetType("DORNEMEX.Tests." & Parts(0)).GetMethod(Parts(1)).Invoke(Nothing, Nothing)
                        Console.WriteLine("CALLED: " & Args(I + 1))
                    Catch ex As Reflection.TargetInvocationException
                        Console.WriteLine("ERROR: " & ex.InnerException.ToString)
                        Return 1
                    End Try
                    I += 2
                Case "ping"
                    App.mdiMain.Timer_UserPing_Tick(Nothing, EventArgs.Empty) : I += 1
                Case "stay"
                    ' Hands the screen to a person (a walk by hand on the DORNEMEX_DB database).
                    Application.Run(App.mdiMain) : I += 1
                Case "quit"
                    Press(App.mdiMain.Cmd_Quit) : I += 1
                Case Else
                    Throw New ArgumentException(Args(I))
            End Select
        End While
        Console.WriteLine("DONE")
        Return 0
    End Function
End Module
