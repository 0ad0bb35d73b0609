' Main MDI window that hosts a collapsible left-side menu, lists open windows and keeps the user's
' database session alive. On load it shows the connect form as a child, and TreeViewLeft_Setup
' later expands the side panel and builds the menu tree from the user's rights. Tree nodes are
' named with a one-letter prefix plus a database id, and double-click or Enter passes that id to
' Open_Voucher. Two timers share the module-level connection: one runs the backup routine at a set
' minute, the other refreshes the login state and server time, and falls back to
' Cmd_ReConnect_Click on any error.
Imports MySql.Data.MySqlClient
Public Class mdiMain
    ''' <summary>
    ''' Guards the auto-hide panel: while True, neither the mouse-enter nor the mouse-leave handler
    ''' resizes anything, so only TreeViewLeft_Setup, which clears it briefly, makes the panel
    ''' expand.
    ''' </summary>
    Private DontHide As Boolean = True
    Private Sub mdiMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
    End Sub
    Private Sub mdiMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub
    Private Sub mdiMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Tvw_Menu.Focus()
    End Sub
    Private Sub mdiMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F11 Then
            Tvw_Menu.Focus()
        End If
    End Sub
    Private Sub mdiMain_Retail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each Asm As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
            ' Sets the shared b64 flag when the first assembly examined is loaded from a path
            ' containing "framework64"; the loop stops after that first assembly either way.
            If Asm.Location.ToLower.Contains("framework64") Then b64 = True
            Exit For
        Next

        Dim P As New Padding
        P.Left = 0
        Me.Padding = P

        Grd_OpenForms.RowHeadersVisible = False
        ' Column 0 holds an id and column 2 the window handle text, both hidden;
        ' Grd_OpenForms_DoubleClick matches on columns 1 and 2.
        CreateTextBoxCol(Grd_OpenForms, "Id", False, 0)
        CreateTextBoxCol(Grd_OpenForms, "Open Window(s)", True, 0)
        CreateTextBoxCol(Grd_OpenForms, "GUID", False, 0)
        Grd_OpenForms.Columns(1).Width = Grd_OpenForms.Width
        Grd_OpenForms.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        Frm_Connect.MdiParent = Me : Frm_Connect.Show() : Tvw_Menu.Focus()

        ' A zero-height row hides the reconnect button's row until a failed connection gives it
        ' height again.
        If TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row >= 0 Then
            TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row).Height = 0
        End If
        Cmd_ReConnect.Visible = False

    End Sub
    Private Sub Mnu_Cascade_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.Cascade)
    End Sub
    Private Sub UpdateCostOfSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Update_AvgCost()
    End Sub
    Public Sub fill_treeview()
        Me.Cursor = Cursors.AppStarting
        Tvw_Menu.Nodes.Clear()

        ' Fetches each distinct menu type holding at least one voucher type the logged-in user has
        ' a rights row for; each becomes a top node.
        Dim cmd As New MySqlCommand("SELECT DISTINCT vouchertype.MenuType_Id, menu_type.menutype_name FROM ((vouchertype INNER JOIN menu_type ON (vouchertype.MenuType_Id = menu_type.menutype_id)) INNER JOIN rights ON (rights.module_id = vouchertype.vouchertype_id)) INNER JOIN users ON (rights.user_id = users.user_id) WHERE users.user_name = @user_name order by vouchertype.MenuType_Id", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "menu_type")

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim node1 As New TreeNode
            ' Top nodes are named "T" plus the menu type id, e.g. "T3"; Fill_Node_Level_1 strips
            ' the "T" to get 3.
            node1 = Tvw_Menu.Nodes.Add("T" & ds.Tables(0).Rows(i)("menutype_id"), ds.Tables(0).Rows(i)("menutype_name"))
            Application.DoEvents()
            Fill_Node_Level_1(node1)
        Next

        ' Once the tree is built, the login form is hidden and the connection is logged.
        Connect_to_Application.Hide()

        Lst_Alerts.Items.Insert(0, TimeOfDay & ": Connected with:" & Connect_to_Application.Txt_Id.Text & "/" & Frm_Connect.Txt_Server.Text)

        Me.Cursor = Cursors.Arrow
        Tvw_Menu.CollapseAll()
    End Sub
    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)
        Me.Cursor = Cursors.AppStarting
        ' Loads only top-level voucher types (head_vouchertypeid = 0) of this menu type with
        ' access type 6 for the user, ordered by seq_id; the menu type id is taken from the node
        ' name after its first character.
        Dim cmd As New MySqlCommand("SELECT vouchertype.vouchertype_id, vouchertype.vouchertype_name, vouchertype.ispostable ,vouchertype_1.vouchertype_name, menu_type.menutype_name, vouchertype.menutype_id  " _
                                    & " FROM    (   (   (   vouchertype INNER JOIN rights  ON (vouchertype.vouchertype_id = rights.module_id)) INNER JOIN menu_type ON (vouchertype.MenuType_Id = menu_type.menutype_id)) " _
                                    & " LEFT OUTER JOIN vouchertype vouchertype_1  ON (vouchertype.Head_VoucherTypeId = vouchertype_1.vouchertype_id)) INNER JOIN users ON (rights.user_id = users.user_id) where (rights.accesstype_id = 6) AND (users.user_name = @user_name) and vouchertype.head_vouchertypeid=0 and vouchertype.menutype_id=" & Mid(Node_1.Name, 2) & " order by vouchertype.seq_id", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "vouchertype")

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim node2 As New TreeNode
            ' Child nodes are named "C" plus the voucher type id, e.g. "C15", which the
            ' double-click handler turns into Open_Voucher("15").
            node2 = Node_1.Nodes.Add("C" & ds.Tables(0).Rows(i)("vouchertype_id"), ds.Tables(0).Rows(i)("vouchertype_name"))
            Connect_to_Application.Lst_Modules.Items.Insert(0, ds.Tables(0).Rows(i)("vouchertype_name"))
            Application.DoEvents()
        Next
        Me.Cursor = Cursors.Arrow
    End Sub
    Public Sub TreeViewLeft_Setup()
        TableLayoutPanel1.Height = Me.DisplayRectangle.Height - 5
        Me.Left = 0 : Me.Top = 0
        ' Clears the guard only long enough for the forced mouse-enter to expand the panel;
        ' restoring it keeps the panel open afterwards.
        DontHide = False

        Dim E As New EventArgs
        Pic_Menu_MouseEnter(Me, E)
        DontHide = True

        fill_treeview()
    End Sub
    Private Sub Tvw_Menu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tvw_Menu.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Passing Nothing works because the double-click handler reads only the selected node,
            ' not its event arguments.
            Tvw_Menu_NodeMouseDoubleClick(sender, Nothing)
        End If
    End Sub
    Private Sub Tvw_Menu_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tvw_Menu.NodeMouseDoubleClick
        ' Empty branches deliberately ignore no selection, blank nodes and top-level "T" menu-type
        ' nodes; only child nodes open a voucher.
        If Me.Tvw_Menu.SelectedNode Is Nothing Then
        ElseIf Me.Tvw_Menu.SelectedNode.Text = "" Then
        ElseIf Mid(Me.Tvw_Menu.SelectedNode.Name, 1, 1) = "T" Then
        Else
            Open_Voucher(Mid(Me.Tvw_Menu.SelectedNode.Name, 2))
        End If
    End Sub
    Private Sub cmd_AutoHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Cmd_ReConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ReConnect.Click
Restart:
        ' Stops the ping timer while disconnected so its own error path does not re-enter this
        ' handler.
        If Not check_Conn() Then
            Timer_UserPing.Enabled = False
            Lst_Alerts.Items.Insert(0, TimeOfDay & ": Re-connecting: " & Frm_Connect.Txt_Server.Text)
            Dim x = MsgBox("Unable to connect Server.  Try reconnection?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel)
            ' Yes repeats the connection check from the top; No shows the reconnect button and
            ' restarts the ping timer; Cancel shows the button with the timer left off.
            If x = MsgBoxResult.Yes Then
                GoTo Restart
            ElseIf x = MsgBoxResult.No Then
                Me.Cmd_ReConnect.Visible = True
                If TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row >= 0 Then
                    TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row).Height = 35
                End If
                Timer_UserPing.Enabled = True
            ElseIf x = MsgBoxResult.Cancel Then
                Timer_UserPing.Enabled = False
                Me.Cmd_ReConnect.Visible = True
                If TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row >= 0 Then
                    TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row).Height = 35
                End If
            End If
        Else

            ' On success the reconnect row collapses again and pinging resumes.
            If TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row >= 0 Then
                TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetPositionFromControl(Cmd_ReConnect).Row).Height = 0
            End If
            Me.Cmd_ReConnect.Visible = False

            Lst_Alerts.Items.Insert(0, TimeOfDay & ": Connected: " & Frm_Connect.Txt_Server.Text)
            Timer_UserPing.Enabled = True
        End If
    End Sub
    Private Sub MouseLeav(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseLeave
        If Not DontHide Then
            ' Shrinks the window to a square the width of the menu picture, leaving only that
            ' picture visible.
            Me.Width = Pic_Menu.Width + 2 : Me.Height = Pic_Menu.Width + 2
            Pic_Menu.Left = 0 : Pic_Menu.Top = 0
            Panel1.Visible = False : Pic_Menu.Visible = True
        End If
    End Sub
    Private Sub Pic_Menu_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Menu.MouseEnter
        If Not DontHide Then
            Pic_Menu.Visible = False
            ' Expands to a fixed 226-pixel panel holding a 220-pixel layout panel inset by 3
            ' pixels on each side.
            Panel1.Width = 226 : Panel1.Height = Me.Height - 6
            TableLayoutPanel1.Left = 3 : TableLayoutPanel1.Top = 3
            TableLayoutPanel1.Width = 220 : TableLayoutPanel1.Height = Panel1.Height - 6
            Panel1.Visible = True
        End If
    End Sub
    Private Sub Cmd_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Quit.Click
        ' If the logout update fails, the error jumps straight to End so the application still
        ' exits.
        On Error GoTo L0
        Common.ExecuteQuery("update users set Logged_In=0 where user_id=" & CurrentUser_Id)
L0:
        End
    End Sub
    Private Sub Cmd_Minimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Minimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Grd_OpenForms_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_OpenForms.DoubleClick
        Dim opfrm(My.Application.OpenForms.Count - 1) As Form
        Dim u As Integer = 0
        For Each frm As System.Windows.Forms.Form In My.Application.OpenForms
            ' A row matches a form only when both the handle text in hidden column 2 and the title
            ' in column 1 agree; the first match is brought forward.
            If frm.Handle.ToString = Grd_OpenForms.Rows(Grd_OpenForms.CurrentCellAddress.Y).Cells(2).Value And frm.Text = Grd_OpenForms.Rows(Grd_OpenForms.CurrentCellAddress.Y).Cells(1).Value Then
                frm.BringToFront()
                Exit For
            End If
        Next
    End Sub
    Public Sub Timer_BackupPing_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_BackupPing.Tick
        ' Compares hour and minute as unpadded text, e.g. "9:5" against "9:5", so any tick within
        ' the configured minute runs the backup form's load routine.
        If BackupEmailSending_Enabled = 1 And Hour(CDate(BackupEmailSending_Time)) & ":" & Minute(CDate(BackupEmailSending_Time)) = Hour(TimeOfDay) & ":" & Minute(TimeOfDay) Then
            Frm_GenerateBackupAndEmail.Frm_GenerateBackupAndEmail_Load(Me, e)
        End If
        ' Turning the setting off disables this timer for the rest of the session.
        If BackupEmailSending_Enabled = 0 Then Timer_BackupPing.Enabled = False
    End Sub
    Public Sub Timer_UserPing_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_UserPing.Tick
        Try
            ' Marks the user as logged in and stamps the ping time on each tick.
            Common.ExecuteQuery("update users set Logged_In=1, LastPingged_At=now() where user_id=" & CurrentUser_Id)

            Dim ds As DataSet = Common.MyDataSet("select now()", "coa")
            ' MySqlNow holds the server's clock, and the working-hours check below compares
            ' against it rather than the local clock.
            If ds.Tables(0).Rows.Count > 0 Then MySqlNow = ds.Tables(0).Rows(0)(0)

            Me.Lbl_AppName.Text = App_Title & " " & Now.Hour.ToString("00") & ":" & Now.Minute.ToString("00")

            Dim dt_Users As DataSet = Common.MyDataSet("select * from users where user_id=" & CurrentUser_Id, "users")
            ' With working hours enabled, a server time before the start or after the end shows
            ' "Time Out" and ends the application.
            If dt_Users.Tables(0).Rows(0)("WorkingHours_Enabled") = 1 Then
                If MySqlNow.TimeOfDay < dt_Users.Tables(0).Rows(0)("WorkingHours_Start") Or MySqlNow.TimeOfDay > dt_Users.Tables(0).Rows(0)("WorkingHours_End") Then
                    MsgBox("Time Out", MsgBoxStyle.Critical) : End
                End If
            End If

        Catch
            ' Any failure in the tick, including a lost connection, closes the connection and runs
            ' the reconnect flow.
            Lst_Alerts.Items.Insert(0, TimeOfDay & ": Re-connecting: " & Frm_Connect.Txt_Server.Text)
            conn.Close()
            Cmd_ReConnect_Click(Me, e)
        End Try

    End Sub
End Class
