' Builds the dashboard for the current user: it turns the selected period into a date range, reads
' that user's active dashboard rows and draws one panel per row into the flow panel Flp_Main.
' Balance panels first fill per-user temporary tables once through the Run_*_All routines, guarded
' by the *_Ready flags, and then read one figure per tile from those tables. Menu panels list
' voucher types the login has rights to, and grid panels hand everything to Draw_Tile_DataGrid
' with a mode string. Fill_All resets the Ready flags on exit, so each call recomputes balances.
' Id_List cleans the comma-separated id lists used in SQL.
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic

Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

#Region "Add New Buttons"


    ''' <summary>
    ''' DashBoard_Id 0 draws every active panel; any other value limits the query to that single
    ''' dashboard row.
    ''' </summary>
    Private Sub Fill_All(Optional DashBoard_Id As Integer = 0)
        ' Any runtime error in the method, including bad ids in CLng or a missing row in Rows(0),
        ' jumps to the Line1 handler below.
        On Error GoTo Line1
        Dim Ans As MsgBoxResult
        Dim Ds, Ds1, Ds2, Ds3 As DataSet
        Dim Ctrl As Object = Nothing
        Dim Err_Ctrl As Object = Nothing

        ' The form is collapsed to the caption height while panels are built. Resume_R restores
        ' the saved height, and both normal completion and the Cancel path of the handler pass
        ' through Resume_R.
        Dim Total_Height As Integer = Me.Height
        Me.Height = Lbl_FormCaption.Height

        ' Sets Dt_From and Dt_To, which are not local to this method, from the period list before
        ' any panel is drawn. Any index not handled here leaves both values as they were.
        Select Case Lst_Periods.SelectedIndex
            Case 0 'Today

                Dt_From = MySqlDateTime(Today)
                ' Ends one second before tomorrow, so the range covers all of today up to
                ' 23:59:59.
                Dt_To = MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today)))
            Case 1 'Yesterday
                Dt_From = MySqlDateTime(DateAdd(DateInterval.Day, -1, Today))
                ' Adding and then removing a day cancels out, so the end is yesterday at 23:59:59.
                Dt_To = MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, DateAdd(DateInterval.Day, -1, Today))))
            Case 2 'Last 3 Days
                ' Starts at midnight three days back and ends yesterday at 23:59:59, which is
                ' three full days and excludes today.
                Dt_From = MySqlDateTime(DateAdd(DateInterval.Day, -3, Today))
                Dt_To = MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, DateAdd(DateInterval.Day, -1, Today))))
            Case 3 'This Week

                ' DayOfWeek counts Sunday as 0. On a Wednesday (3) the first day is today minus 3,
                ' a Sunday, and the last holder is today plus 4, the next Sunday.
                Dim currentDayIndex As Integer = CInt(DateTime.Today.DayOfWeek)

                Dim weekHolderFirst As DateTime = DateTime.Today.AddDays(-1 * currentDayIndex)

                Dim weekHolderLast As DateTime = DateTime.Today.AddDays(7 - currentDayIndex)


                Dim weekFirst As DateTime = weekHolderFirst
                ' One second before the next Sunday gives Saturday at 23:59:59, so the range runs
                ' from Sunday through Saturday.
                Dim weekLast As DateTime = weekHolderLast.AddSeconds(-1)

                Dt_From = MySqlDateTime(weekFirst)
                Dt_To = MySqlDateTime(weekLast)
            Case 4 'Last Week

                Dim currentDayIndex As Integer = CInt(DateTime.Today.DayOfWeek)

                ' Adding 7 to the index moves both ends back one week. On a Wednesday the start is
                ' today minus 10, the previous Sunday.
                Dim weekHolderFirst As DateTime = DateTime.Today.AddDays(-1 * (currentDayIndex + 7))

                ' 7 minus (index plus 7) is minus the index, so this is the Sunday of the current
                ' week. Minus one second, the range ends on the previous Saturday.
                Dim weekHolderLast As DateTime = DateTime.Today.AddDays(7 - (currentDayIndex + 7))


                Dim weekFirst As DateTime = weekHolderFirst
                Dim weekLast As DateTime = weekHolderLast.AddSeconds(-1)

                Dt_From = MySqlDateTime(weekFirst)
                Dt_To = MySqlDateTime(weekLast)
            Case 5

                Dim currentDayIndex As Integer = CInt(DateTime.Today.DayOfWeek)

                ' Starts at the previous week's Sunday, as in case 4, but ends like case 3, at
                ' this week's Saturday, covering two weeks.
                Dim weekHolderFirst As DateTime = DateTime.Today.AddDays(-1 * (currentDayIndex + 7))

                Dim weekHolderLast As DateTime = DateTime.Today.AddDays(7 - (currentDayIndex))


                Dim weekFirst As DateTime = weekHolderFirst
                Dim weekLast As DateTime = weekHolderLast.AddSeconds(-1)

                Dt_From = MySqlDateTime(weekFirst)
                Dt_To = MySqlDateTime(weekLast)
            Case 6 'This month
                Dt_From = MySqlDateTime(GetFirstDayOfMonth(Today))
                ' The " 23:59" suffix is appended so the range ends at that minute of the month's
                ' last day, not at midnight.
                Dt_To = MySqlDateTime(GetLastDayOfMonth(Today) + " 23:59")
            Case 7 'Last month
                Dt_From = MySqlDateTime(GetFirstDayOfMonth(Today.AddMonths(-1)))
                Dt_To = MySqlDateTime(GetLastDayOfMonth(Today.AddMonths(-1)) + " 23:59")
            Case 8 'Last 3 months
                ' The multi-month ranges exclude the current month. Run in May, this one gives 1
                ' February through the last day of April.
                Dt_From = MySqlDateTime(GetFirstDayOfMonth(Today.AddMonths(-3)))
                Dt_To = MySqlDateTime(GetLastDayOfMonth(Today.AddMonths(-1)) + " 23:59")
            Case 9 'Last 6 months
                Dt_From = MySqlDateTime(GetFirstDayOfMonth(Today.AddMonths(-6)))
                Dt_To = MySqlDateTime(GetLastDayOfMonth(Today.AddMonths(-1)) + " 23:59")
            Case 10 'Last 9 months
                Dt_From = MySqlDateTime(GetFirstDayOfMonth(Today.AddMonths(-9)))
                Dt_To = MySqlDateTime(GetLastDayOfMonth(Today.AddMonths(-1)) + " 23:59")
            Case 11 'This Financial Year
                ' Uses the fiscal year whose id is in Lbl_FiscalYear.Tag. If no row matches,
                ' Dt_From and Dt_To keep their earlier values.
                Ds = MyDataSet("select * from fiscalyear where fiscalyear_id=" & Lbl_FiscalYear.Tag, "fiscalyear")
                If Ds.Tables(0).Rows.Count > 0 Then
                    Dt_From = MySqlDateTime(Ds.Tables(0).Rows(0)("dt_from"))
                    Dt_To = MySqlDateTime(Ds.Tables(0).Rows(0)("dt_to"))
                End If

            Case 12 'This Year
                ' Builds the calendar year from month/day/year strings, 1 January to 31 December
                ' at 23:59.
                Dt_From = MySqlDateTime("01/01/" & Year(Today))
                Dt_To = MySqlDateTime("12/31/" & Year(Today) & " 23:59")
        End Select

        Flp_Main.Visible = True
        ' The header colours are stored as ARGB integers. They are kept in the colour textboxes'
        ' Tag and applied to the labels, the form and Flp_Main, so panels sit on the header
        ' background.
        Tb_HeaderBgColor.Tag = Header_BG_Color
        Lbl_Company.BackColor = System.Drawing.Color.FromArgb(Header_BG_Color)
        Lbl_FiscalYear.BackColor = Lbl_Company.BackColor
        Tb_HeaderFgColor.Tag = Header_FG_Color
        Lbl_Company.ForeColor = System.Drawing.Color.FromArgb(Header_FG_Color)
        Lbl_FiscalYear.ForeColor = Lbl_Company.ForeColor
        Me.BackColor = Lbl_Company.BackColor
        Flp_Main.BackColor = Lbl_Company.BackColor
        ' The three joins to customer_type resolve the panel, panel type and period ids to names.
        ' With inner joins, a row whose id has no match is not drawn. Rows are limited to active
        ' entries for this form's Tag, company, fiscal year and current user, and are drawn in
        ' seq_id order.
        Ds = MyDataSet("SELECT dashboard.*, panel.customertype_name as Panel_Name, PanelType.customertype_name as PanelType_Name, period.customertype_name as Period_Name " _
                       & "FROM dashboard INNER Join customer_type PanelType ON dashboard.Panel_TypeId = PanelType.customertype_id INNER Join customer_type panel ON " _
                       & "dashboard.Panel_Id = panel.customertype_id INNER Join customer_type period ON dashboard.Panel_PeriodId = period.customertype_id " _
                       & "Where dashboard.active=1 and dashboard.vouchertype_id=" & Me.Tag & " and dashboard.company_id=" & Lbl_Company.Tag & " and dashboard.fiscalyear_id=" & Lbl_FiscalYear.Tag & " and dashboard.owner_id=" & CurrentUser_Id & _
                       IIf(DashBoard_Id = 0, "", " and dashboard.dashboard_id=" & DashBoard_Id) & " order by dashboard.seq_id", "dashboard")

        ' Each dashboard row becomes one panel. PanelType_Name selects how it is drawn, and a name
        ' not listed below draws nothing.
        For I As Integer = 0 To Ds.Tables(0).Rows.Count - 1

            With Ds.Tables(0).Rows(I)


                Select Case .Item("PanelType_Name")
                    Case "Account Balance"
                        ' The 2-column account balances are filled only once per Fill_All call.
                        ' Later Account Balance rows reuse the temporary table until the flag is
                        ' cleared at Resume_R.
                        If AccountBalances2Col_Ready = False Then
                            Run_AccountBal2Col_All()
                        End If


                        ' The returned control is the container that the following tiles are added
                        ' to.
                        Ctrl = Draw_Panel(.Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), Flp_Main, .Item("Refresh_Time"), .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), True)
                        ' Tile_Id is a comma-separated list of account ids, and an empty value
                        ' gives a panel with no tiles. An id that CLng cannot convert raises an
                        ' error into the handler.
                        If .Item("Tile_Id") <> "" Then
                        Dim Tiles() As String = .Item("Tile_Id").Split(",")
                        For Z As Integer = 0 To UBound(Tiles)

                            ' The account name becomes the tile caption. If the id has no coa row,
                            ' Rows(0) below raises an error into the handler.
                            Ds1 = MyDataSet("select coa_name from coa where coa_id=" & CLng(Tiles(Z)), "coa")

                            Dim lbl_val As New Label

                            ' Sums the balance rows stored for this account under the current
                            ' user_id in the temporary table filled by Run_AccountBal2Col_All.
                            Ds2 = MyDataSet("select sum(balance) from tmp_acctrialclosingbalonly where coa_id=" & CLng(Tiles(Z)) & " and user_id=" & CurrentUser_Id, "tmp_acctrialclosingbalonly")
                            If Ds2.Tables(0).Rows.Count > 0 Then
                                ' SUM returns NULL when no rows match, so DBNull is shown as 0.
                                lbl_val.Text = MyConvertToCurrency(IIf(IsDBNull(Ds2.Tables(0).Rows(0).Item(0)), 0, Ds2.Tables(0).Rows(0).Item(0)))
                            Else
                                lbl_val.Text = 0
                            End If

                            Dim tileSize As New Size
                            ' Every tile in a panel takes its width and height from the dashboard
                            ' row.
                            tileSize.Width = .Item("Tile_Width")
                            tileSize.Height = .Item("Tile_Height")

                            Draw_Tile(MyConvertToCurrency(lbl_val.Text), Ds1.Tables(0).Rows(0).Item(0), Ctrl, tileSize, .Item("Tile_BG_Color"), .Item("Tile_FG_Color"))
                        Next
                        End If
                    Case "Stock Balance"
                        ' Same once-per-call guard as the account balances, for the stock
                        ' temporary table.
                        If StockBalances2Col_Ready = False Then
                            Run_StockBal2Col_All()
                        End If

                        Ctrl = Draw_Panel(.Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), Flp_Main, .Item("Refresh_Time"), .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), True)

                        ' Here Tile_Id holds item ids rather than account ids.
                        If .Item("Tile_Id") <> "" Then


                            Dim Tiles() As String = .Item("Tile_Id").Split(",")
                            For Z As Integer = 0 To UBound(Tiles)

                                Ds1 = MyDataSet("select item_name from items where item_id=" & CLng(Tiles(Z)), "items")

                                Dim lbl_val As New Label

                                ' Quantities are summed only for the panel's location_id and the
                                ' current user.
                                Ds2 = MyDataSet("select sum(QtyC) from tmp_stktrialclosingonly where Item_id=" & CLng(Tiles(Z)) & " and locationD_id=" & .Item("location_id") & " and user_id=" & CurrentUser_Id, "tmp_stktrialclosingonly")
                                If Ds2.Tables(0).Rows.Count > 0 Then
                                    lbl_val.Text = MyConvertToCurrency(IIf(IsDBNull(Ds2.Tables(0).Rows(0).Item(0)), 0, Ds2.Tables(0).Rows(0).Item(0)))
                                Else
                                    lbl_val.Text = 0
                                End If

                                Dim tileSize As New Size
                                tileSize.Width = .Item("Tile_Width")
                                tileSize.Height = .Item("Tile_Height")

                                Draw_Tile(MyConvertToCurrency(lbl_val.Text), Ds1.Tables(0).Rows(0).Item(0), Ctrl, tileSize, .Item("Tile_BG_Color"), .Item("Tile_FG_Color"))
                            Next
                        End If

                    Case "Account Balance with Debit & Credit Transactions"
                        ' The 4-column balances are filled once per call, like the other balance
                        ' tables.
                        If AccountBalances4Col_Ready = False Then
                            Run_AccountBal4Col_All()
                        End If

                        Ctrl = Draw_Panel(.Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), Flp_Main, .Item("Refresh_Time"), .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), True)
                        If .Item("Tile_Id") <> "" Then
                        Dim Tiles() As String = .Item("Tile_Id").Split(",")
                        For Z As Integer = 0 To UBound(Tiles)

                            Ds1 = MyDataSet("select coa_name from coa where coa_id=" & CLng(Tiles(Z)), "coa")

                            Dim lbl_val As New Label
                            Dim lbl_val1 As New Label
                            Dim lbl_val2 As New Label
                            Dim lbl_val3 As New Label

                            ' Reads the opening (ob), debit (dr) and credit (cr) columns for this
                            ' account and user. Only the first matching row is used.
                            Ds2 = MyDataSet("select * from tmp_acctrial4col where coa_id=" & CLng(Tiles(Z)) & " and user_id=" & CurrentUser_Id, "tmp_acctrial4col")
                            If Ds2.Tables(0).Rows.Count > 0 Then
                                lbl_val.Text = MyConvertToCurrency4(IIf(IsDBNull(Ds2.Tables(0).Rows(0).Item("ob")), 0, Ds2.Tables(0).Rows(0).Item("ob")))
                                lbl_val1.Text = MyConvertToCurrency4(IIf(IsDBNull(Ds2.Tables(0).Rows(0).Item("dr")), 0, Ds2.Tables(0).Rows(0).Item("dr")))
                                lbl_val2.Text = MyConvertToCurrency4(IIf(IsDBNull(Ds2.Tables(0).Rows(0).Item("cr")), 0, Ds2.Tables(0).Rows(0).Item("cr")))
                                ' Closing balance is opening plus debits minus credits. For
                                ' example, ob 1,000, dr 500 and cr 200 give 1,300.
                                lbl_val3.Text = (MyConvertToDecimal(lbl_val.Text) + MyConvertToDecimal(lbl_val1.Text)) - MyConvertToDecimal(lbl_val2.Text)

                            Else
                                lbl_val.Text = 0
                                lbl_val1.Text = 0
                                lbl_val2.Text = 0
                                lbl_val3.Text = 0
                            End If

                            Dim tileSize As New Size
                            tileSize.Width = .Item("Tile_Width")
                            tileSize.Height = .Item("Tile_Height")

                            ' The tile shows debits [+], credits [-] and the closing result [=].
                            ' The opening balance is not shown on its own, only inside the result.
                            Draw_Tile_DrCrBal("[+] " & MyConvertToCurrency_X(lbl_val1.Text, 0), "[-] " & MyConvertToCurrency_X(lbl_val2.Text, 0), "[=] " & MyConvertToCurrency_X(lbl_val3.Text, 0), Ds1.Tables(0).Rows(0).Item(0), Ctrl, tileSize, .Item("Tile_BG_Color"), .Item("Tile_FG_Color"))
                        Next
                        End If

                    Case "Menu"

                        ' Menu panels pass False as the last Draw_Panel argument, where the
                        ' balance panels pass True.
                        Ctrl = Draw_Panel(.Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), Flp_Main, .Item("Refresh_Time"), .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), False)

                        ' Lists each menu type that has at least one voucher type with a rights
                        ' row for the login name typed in Connect_to_Application. Backslashes are
                        ' doubled and quotes doubled so the name fits inside the SQL string
                        ' literal.
                        Ds2 = MyDataSet("SELECT DISTINCT vouchertype.MenuType_Id, menu_type.menutype_name " _
                       & "FROM ((vouchertype INNER JOIN menu_type ON (vouchertype.MenuType_Id = menu_type.menutype_id)) " _
                       & "INNER JOIN rights ON (rights.module_id = vouchertype.vouchertype_id)) " _
                       & "INNER JOIN users ON (rights.user_id = users.user_id) " _
                       & "WHERE users.user_name = '" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "' order by vouchertype.MenuType_Id", "menu_type")

                        For J As Integer = 0 To Ds2.Tables(0).Rows.Count - 1

                            ' Each menu type gets its own sub-panel inside the dashboard panel,
                            ' with an empty third argument and 6000 passed on. Its voucher tiles
                            ' go into the returned container.
                            Dim Flp_Menu = Draw_Panel_Menu(Ds2.Tables(0).Rows(J).Item("menutype_id"), Ds2.Tables(0).Rows(J).Item("menutype_name"), Ctrl, "", 6000, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"))
                            Dim Tile_Size As New Size
                            Tile_Size.Width = .Item("Tile_Width")
                            Tile_Size.Height = .Item("Tile_Height")

                            ' Adds only top-level voucher types (head_vouchertypeid 0) of this
                            ' menu type for which the login has a rights row with accesstype_id 6,
                            ' in seq_id order. A menu type can therefore end up with no tiles.
                            Ds3 = MyDataSet("SELECT vouchertype.vouchertype_id, vouchertype.vouchertype_name, vouchertype.ispostable, menu_type.menutype_name, vouchertype.menutype_id " _
                                            & "FROM vouchertype INNER JOIN rights  ON vouchertype.vouchertype_id = rights.module_id " _
                                            & "INNER JOIN menu_type ON vouchertype.MenuType_Id = menu_type.menutype_id  " _
                                            & " INNER JOIN users ON rights.user_id = users.user_id " _
                                            & "where (rights.accesstype_id = 6) AND (users.user_name = '" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") _
                                            & "') and vouchertype.head_vouchertypeid=0 and vouchertype.menutype_id=" _
                                            & Ds2.Tables(0).Rows(J).Item("menutype_id") & " order by vouchertype.seq_id", "vouchertype")

                            For K As Integer = 0 To Ds3.Tables(0).Rows.Count - 1
                                Draw_Tile_MenuItem(Ds3.Tables(0).Rows(K).Item("vouchertype_id"), Ds3.Tables(0).Rows(K).Item("vouchertype_name"), Flp_Menu, Tile_Size, .Item("Tile_BG_Color"), .Item("Tile_FG_Color"))

                            Next

                        Next

                    Case "Menu (Selected)"

                        Ctrl = Draw_Panel(.Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), Flp_Main, .Item("Refresh_Time"), .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), False)

                        ' Same menu-type query as the Menu panel. The difference is the extra
                        ' filter on the voucher query below.
                        Ds2 = MyDataSet("SELECT DISTINCT vouchertype.MenuType_Id, menu_type.menutype_name " _
                          & "FROM ((vouchertype INNER JOIN menu_type ON (vouchertype.MenuType_Id = menu_type.menutype_id)) " _
                          & "INNER JOIN rights ON (rights.module_id = vouchertype.vouchertype_id)) " _
                          & "INNER JOIN users ON (rights.user_id = users.user_id) " _
                          & "WHERE users.user_name = '" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "' order by vouchertype.MenuType_Id", "menu_type")

                        For J As Integer = 0 To Ds2.Tables(0).Rows.Count - 1

                            Dim Flp_Menu = Draw_Panel_Menu(Ds2.Tables(0).Rows(J).Item("menutype_id"), Ds2.Tables(0).Rows(J).Item("menutype_name"), Ctrl, "", 6000, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"))
                            Dim Tile_Size As New Size
                            Tile_Size.Width = .Item("Tile_Width")
                            Tile_Size.Height = .Item("Tile_Height")

                            ' Adds the Menu filters plus an IN list built from Tile_Id by Id_List,
                            ' so only the chosen voucher types appear. An empty Tile_Id makes
                            ' Id_List raise an error into the handler.
                            Ds3 = MyDataSet("SELECT vouchertype.vouchertype_id, vouchertype.vouchertype_name, vouchertype.ispostable, menu_type.menutype_name, vouchertype.menutype_id " _
                                            & "FROM vouchertype INNER JOIN rights ON vouchertype.vouchertype_id = rights.module_id " _
                                            & "INNER JOIN menu_type ON vouchertype.MenuType_Id = menu_type.menutype_id INNER JOIN users ON rights.user_id = users.user_id " _
                                            & "where (rights.accesstype_id = 6) AND (users.user_name = '" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") _
                                            & "') and vouchertype.head_vouchertypeid=0 and vouchertype.menutype_id=" _
                                            & Ds2.Tables(0).Rows(J).Item("menutype_id") & " and vouchertype.vouchertype_id in (" & Id_List(.Item("Tile_Id")) & ") order by vouchertype.seq_id", "vouchertype")

                            For K As Integer = 0 To Ds3.Tables(0).Rows.Count - 1
                                Draw_Tile_MenuItem(Ds3.Tables(0).Rows(K).Item("vouchertype_id"), Ds3.Tables(0).Rows(K).Item("vouchertype_name"), Flp_Menu, Tile_Size, .Item("Tile_BG_Color"), .Item("Tile_FG_Color"))

                            Next

                        Next

                    Case "Picture"

                        ' Picture and Jobs panels pass an empty string where the other panels pass
                        ' their panel name.
                        Ctrl = Draw_Panel(.Item("dashboard_id"), "", .Item("period_name"), Flp_Main, .Item("Refresh_Time"), .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), False)

                        Draw_Tile_Picture(Ctrl)

                    Case "Jobs Detail"

                        Ctrl = Draw_Panel(.Item("dashboard_id"), "", .Item("period_name"), Flp_Main, .Item("Refresh_Time"), .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), False)

                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        Draw_Tile_Job(Ctrl, tileSize, .Item("Tile_BG_Color"), .Item("Tile_FG_Color"))
                    Case "Stock Balance on Grid"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")


                        ' Grid panels do not call Draw_Panel. Draw_Tile_DataGrid receives
                        ' Flp_Main, the colours, the ids and a mode string ("STK2" here), and
                        ' Tile_Id and location_id are passed on unparsed.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "STK2")

                    Case "Account Balance on Grid"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        ' "ACC2" mode, for account balances shown in a grid.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "ACC2")

                    Case "Linked Doc on Grid"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        ' "LINKED_DOC" mode, with the same arguments as the other grid panels.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "LINKED_DOC")


                    Case "Doc on Grid"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        ' "DOC" mode.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "DOC")

                    Case "Account Balance on Grid (Detailed)"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        ' "ACC4" mode, the detailed counterpart of the 4-column account tiles.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "ACC4")

                    Case "Docs on Grid (all)"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        ' "DOCS_ALL_TOTALS" mode.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "DOCS_ALL_TOTALS")
                    Case "Account Trans on Grid"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        ' "ACC_TRANS" mode.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "ACC_TRANS")

                    Case "Parties Payments/Receipts on Grid"
                        Dim tileSize As New Size
                        tileSize.Width = .Item("Tile_Width")
                        tileSize.Height = .Item("Tile_Height")

                        ' "PARTY_PAYMENTS_RECEIPTS" mode.
                        Dim mk1 As Control = Draw_Tile_DataGrid(Flp_Main, tileSize, .Item("Panel_BG_Color"), .Item("Panel_FG_Color"), .Item("Tile_BG_Color"), .Item("Tile_FG_Color"), .Item("dashboard_id"), .Item("panel_name"), .Item("period_name"), .Item("Refresh_Time"), False, .Item("Tile_Id"), .Item("location_id"), "PARTY_PAYMENTS_RECEIPTS")

                End Select


            End With
        Next

' The common exit path. The form height is restored, and all three Ready flags are cleared so the
' next Fill_All rebuilds the temporary balance tables.
Resume_R:
        Me.Height = Total_Height
        StockBalances2Col_Ready = False
        AccountBalances4Col_Ready = False
        AccountBalances2Col_Ready = False
        Exit Sub
Line1:
        ' Shows the error text and number. Retry re-runs the statement that failed, while Cancel
        ' or closing the box skips the remaining panels and leaves through Resume_R.
        Ans = MsgBox(Err.Description & "(" & Err.Number & ")" & vbCrLf & Err_Ctrl, MsgBoxStyle.RetryCancel)
        Select Case Ans
            Case MsgBoxResult.Cancel
                GoTo Resume_R
            Case MsgBoxResult.Retry
                Resume
            Case Else
                GoTo Resume_R
        End Select
    End Sub

    ''' <summary>
    ''' Normalises a comma-separated id list by converting each part with CLng. For example, " 12,
    ''' 7" becomes "12,7", so only integers reach the SQL IN clause. An empty or non-numeric part
    ''' raises an InvalidCastException to the caller.
    ''' </summary>
    Private Function Id_List(Ids As String) As String
        Dim Parts() As String = Ids.Split(",")
        For N As Integer = 0 To UBound(Parts)
            Parts(N) = CLng(Parts(N)).ToString()
        Next
        Return String.Join(",", Parts)
    End Function

#End Region


End Class
