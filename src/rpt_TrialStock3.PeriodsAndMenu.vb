' Drives the stock report form's filters and side panels. Company and fiscal-year combos are
' refilled from the database each time they drop down. A change to either combo reloads the
' voucher-type setup and copies the fiscal year's start and end into the two date pickers. A
' checked-node walk of a tree builds a comma-separated id list in SelectedItems. A pop-up list
' sets the pickers to a preset period, and edits in the setup grid are written back to
' vouchertype_reports through the shared conn connection.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Dt_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Holds the comma-separated ids gathered by getSelectedItems; it is rebuilt from empty on each
    ''' call.
    ''' </summary>
    Private SelectedItems As String
    Private Sub getSelectedItems(ByVal sNode As System.Windows.Forms.TreeView)
        SelectedItems = ""
        For Each lNode As TreeNode In sNode.Nodes
            LoopThruSelectedItems(lNode)
        Next
        ' Each id is appended with a leading comma, so the first character is dropped: ",12,40"
        ' becomes "12,40". With no checked nodes the string stays empty.
        SelectedItems = Mid(SelectedItems, 2, Len(SelectedItems))
    End Sub
    Private Sub LoopThruSelectedItems(ByVal n As TreeNode)
        ' Only checked nodes whose Name starts with "C" contribute, and what is added is the rest
        ' of the name, so node "C105" adds "105".
        If n.Checked = True And Mid(n.Name, 1, 1) = "C" Then
            SelectedItems = SelectedItems & "," & Mid(n.Name, 2)
        End If
        ' Children are visited whether or not their parent is checked, so checked nodes at any
        ' depth are collected.
        For Each lNode As TreeNode In n.Nodes
            LoopThruSelectedItems(lNode)
        Next
    End Sub
    Private Sub Cmb_Companies_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        ' Clears the selection after the refill so no company is shown as chosen until the user
        ' picks one.
        Cmb_Companies.SelectedIndex = -1
    End Sub
    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        ' Voucher-type setup is reloaded on every change of either combo, before the dates are
        ' synced.
        Call Setup_VoucherType()
        ' When the fiscal year has no numeric selected value, for example after it is cleared, the
        ' date pickers keep their current values.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = True Then
            Dim command As MySqlCommand = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            command.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_From.Value = CDate(command.ExecuteScalar)
            command = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            command.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_To.Value = CDate(command.ExecuteScalar)
        End If
    End Sub
    Private Sub Cmd_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click
        ' The caption works as a busy flag. If it was not "Stop", it becomes "Stop" and the tree
        ' is filled. Either way it ends as "&Refresh", so "Stop" shows only while fill_treeview
        ' runs.
        If Cmd_Refresh.Text = "Stop" Then
            Cmd_Refresh.Text = "&Refresh"
        Else
            Cmd_Refresh.Text = "Stop"
        End If
        If Cmd_Refresh.Text = "Stop" Then
            Call fill_treeview()
        End If
        Cmd_Refresh.Text = "&Refresh"
    End Sub
    Private Sub Cmb_Attrib_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown
        ' sender is late-bound, so the same handler serves all four attribute combos.
        sender.Items.Clear()
        Dim mysqlconn As MySqlConnection
        mysqlconn = New MySqlConnection(myConnectionString)
        mysqlconn.Open()
        Dim command As MySqlDataReader
        Dim query As String
        ' The attribute column comes from the last character of the combo's name, so Cmb_Attrib3
        ' queries attrib3. Distinct values from items_opening and saletax_d are unioned and
        ' limited to items of the selected company and fiscal year.
        query = "SELECT DISTINCT derivedtbl_1.attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & " FROM (SELECT attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM items_opening " _
                & "UNION Select attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id " _
                & "where items.companies_id=" & MyConvertToDecimal(Cmb_Companies.SelectedValue) & " and items.fiscalyear_Id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " "
        Dim comm As MySqlCommand = New MySqlCommand(query, conn)
        command = comm.ExecuteReader
        While command.Read
            sender.Items.Add(command(0))
        End While
        command.Close()
        mysqlconn.Close()
        ' Sorting is switched on after the fill so the values appear in alphabetical order.
        sender.Sorted = True
    End Sub
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowMenu.Click
        ' A left padding of 230 on the MDI parent makes room for the menu panel. Padding 0 gives
        ' the client area its full width when the panel is hidden.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p2 As New Padding
            p2.Left = 0
            mdiMain.Padding = p2
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sets the text of a top-level control with the given name on every open form except the MDI
    ''' parent. That form is then either cascaded or placed at 0,0 and sized to the parent's display
    ''' area minus 7 pixels. Controls nested inside containers are not searched.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In frm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Stops after the first matching control on each form.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' When the open-form count is 2, the menu panel and its 230-pixel padding are restored
        ' before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Builds a temporary list of preset periods. Entry order matters, because
    ''' ShowPeriodsList_LostFocus maps indexes 0 to 3 onto today, this month, this year and the
    ''' fiscal year. The fourth entry is added only when Global_FiscalYearId is numeric.
    ''' </summary>
    Public Sub ShowPeriodsList(ByVal sender As Object)
        Dim lst As New ListBox
        lst.Items.Clear()
        lst.Items.Add(Date.Parse(Today).ToString("MMM dd, yyyy"))
        lst.Items.Add(Date.Parse(Today).ToString("MMMM , yyyy"))
        lst.Items.Add(Date.Parse(CDate("01/01/" & Year(Today))).ToString("MMM dd, yyyy") & " - " & Date.Parse(CDate("12/31/" & Year(Today))).ToString("MMM dd, yyyy"))
        If IsNumeric(Global_FiscalYearId) Then
            Dim command As MySqlCommand = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            command.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
            Dim command2 As MySqlCommand = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            command2.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
            lst.Items.Add(Date.Parse(command.ExecuteScalar).ToString("MMM dd, yyyy") & " - " & Date.Parse(command2.ExecuteScalar).ToString("MMM dd, yyyy"))
        End If

        ' The list is placed on the sender's parent at the sender's position, so it appears over
        ' the clicked control.
        lst.Parent = sender.parent
        lst.Location = sender.location
        lst.Name = "Lst_periods"
        lst.Visible = True
        lst.BringToFront()
        ' Choosing an entry disposes the list, and losing focus applies the chosen period to the
        ' date pickers.
        AddHandler lst.SelectedIndexChanged, AddressOf Me.ShowPeriodsList_SelectedIndexChanged
        AddHandler lst.LostFocus, AddressOf Me.ShowPeriodsList_LostFocus
    End Sub
    Public Sub ShowPeriodsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Removes the first control on the same parent whose name contains "Lst_periods".
        For Each ctlr As Control In sender.parent.controls
            If InStr(ctlr.Name, "Lst_periods") > 0 Then
                ctlr.Dispose()
                Exit For
            End If
        Next
    End Sub
    Public Sub ShowPeriodsList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' An index of -1, meaning nothing was chosen, matches no case and leaves the dates
        ' unchanged.
        Select Case sender.selectedindex
            Case 0 'Today
                Dt_From.Value = Today
                ' The end of today is found by adding one day and subtracting one second: midnight
                ' today becomes 23:59:59 of the same day.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1 'This Month
                Dt_From.Value = GetFirstDayOfMonth(Today)
                Dt_To.Value = GetLastDayOfMonth(Today)
            Case 2 'This Year
                Dt_From.Value = New Date(Date.Now.Year, 1, 1)
                ' The end time of 23:59:59 keeps the whole of December 31 inside the range.
                Dt_To.Value = New Date(Date.Now.Year, 12, 31, 23, 59, 59)
            Case 3  'Fiscal Year
                If IsNumeric(Global_FiscalYearId) Then
                    Dim command As MySqlCommand = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
                    command.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
                    Dim command2 As MySqlCommand = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
                    command2.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
                    ' The fetched date is formatted without a time and converted back, so both
                    ' pickers land on midnight.
                    Dt_From.Value = Date.Parse(command.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(command2.ExecuteScalar).ToString("MMM dd, yyyy")
                End If
        End Select
    End Sub
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        ShowPeriodsList(Label9)
    End Sub

    Private Sub Tb_ActionSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll.Click
        Tb_StatusSelectedCount.Text = "0"
        ' Only top-level nodes are checked here; child nodes are left as they are.
        For Each node As Object In Tvw_COA.Nodes
            node.Checked = True
        Next
    End Sub
    Private Sub Tb_ActionSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectNone.Click
        For Each node As Object In Tvw_COA.Nodes
            node.Checked = False
        Next
        Tb_StatusSelectedCount.Text = "0"
    End Sub
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        ' The setup panel is laid exactly over the main panel, and then both visibilities are
        ' flipped. If they start out opposite, only one of them shows at a time.
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size

        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim Tmp As String
        ' The prompt is the setting name in column 0, and the default answer is the current value
        ' in column 1.
        Tmp = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' Cancel or empty input compares equal to Nothing here, so no change is made.
        If Tmp <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = Tmp
            ' The column to update is the setting name from column 0, and the voucher type comes
            ' from the form's Tag. The value, company and fiscal year are passed as parameters.
            Dim mysqlcmd = New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=@company_id and " &
                "fiscalyear_id=@fiscalyear_id and vouchertype_id=(" & Me.Tag & ")", conn)
            mysqlcmd.Parameters.AddWithValue("@value", Tmp)
            mysqlcmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            mysqlcmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            mysqlcmd.ExecuteNonQuery()
        End If
    End Sub
End Class
