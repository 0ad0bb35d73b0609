' Sets up a dashboard window and supplies the builders that draw its panels and tiles. On first
' display it checks that the user has the Open right for the voucher type in the form's Tag and
' closes the form if not. It then sizes the form, loads the company and fiscal-year names, reads
' the dashboard's settings and fills its combo boxes. Selecting the first period draws the panels,
' and the refresh timer starts last. Draw_Panel, Draw_Panel_Menu and Draw_Tile copy the look of
' the designer's template controls, and each takes its colours as ARGB numbers held in strings.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    Private Sub Frm_DashBoard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Lbl_FormCaption.Text = Me.Text
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id)" & _
                                     " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        sql.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and that converts to 0, so a
        ' missing row counts the same as having no access.
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Exit Sub follows so that nothing below runs on a form that has already been
            ' disposed.
            Me.Dispose()
            Exit Sub
        End If
        ' The button caption follows whether the main menu is showing at the moment the form
        ' opens.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Without cascading, the form fills the MDI parent's display area less 7 pixels in
            ' each direction.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        ' The dashboard shows the session's company and fiscal year.
        Lbl_Company.Tag = Company_Id
        Lbl_FiscalYear.Tag = FiscalYear_id
        ' CLng puts the ids into the SQL text as plain numbers. The query returns one row of two
        ' scalar subqueries, and an id with no match yields DBNull, which ToString turns into an
        ' empty label.
        Dim Names As DataSet = MyDataSet("select (select companies_name from companies where companies_id=" & CLng(Company_Id) & "), (select fiscalyear_name from fiscalyear where fiscalyear_id=" & CLng(FiscalYear_id) & ")", "names")
        Lbl_Company.Text = Names.Tables(0).Rows(0).Item(0).ToString
        Lbl_FiscalYear.Text = Names.Tables(0).Rows(0).Item(1).ToString
        ' This call has to come after the two Tags are set, because its query reads them.
        Setup_VoucherType()
        ' Choosing the period draws the panels (Lst_Periods_SelectedIndexChanged).
        Lst_Periods.SelectedIndex = 0
        Tmr_CheckForREfresh.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads this dashboard's settings row from vouchertype_dashboard: the lists its panels, panel
    ''' types, periods and locations come from, the voucher types of the accounts, items and
    ''' parties its tiles pick, and the header colours (ARGB numbers).
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Every matching row overwrites the same fields, so the last row wins. With no row, the
        ' fields keep whatever values they held before.
        Dim Ds_VchSetup As DataSet = MyDataSet("select * from vouchertype_dashboard where company_id=" & Lbl_Company.Tag & " and fiscalyear_id=" & Lbl_FiscalYear.Tag & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_dashboard")
        For i As Integer = 0 To Ds_VchSetup.Tables(0).Rows.Count - 1
            With Ds_VchSetup.Tables(0).Rows(i)
                PartyVouchertype_Id = .Item("PartyVouchertype_Id")
                ItemVoucherType_Id = .Item("ItemVoucherType_Id")
                CoaVoucherType_Id = .Item("CoaVoucherType_Id")
                PrintType_Id = .Item("PrintType_Id")
                PanelVoucherType_Id = .Item("PanelVoucherType_Id")
                PanelTypeVoucherType_Id = .Item("PanelTypeVoucherType_Id")
                PeriodVoucherType_Id = .Item("PeriodVoucherType_Id")
                LocationVoucherType_Id = .Item("LocationVoucherType_Id")
                Header_BG_Color = .Item("Header_BG_Color")
                Header_FG_Color = .Item("Header_FG_Color")
            End With
        Next
        ' All four lists come from customer_type, filtered by the voucher types just read. Panel
        ' and Location sort by name, while PanelType and Period sort by display_id.
        FillComboBox(Cmb_Panel, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & PanelVoucherType_Id & " order by customertype_name", "")
        FillComboBox(Cmb_PanelType, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & PanelTypeVoucherType_Id & " order by display_id", "")
        FillComboBox(Cmb_Period, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & PeriodVoucherType_Id & " order by display_id", "")
        FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & LocationVoucherType_Id & " order by customertype_name", "")
    End Sub

    ''' <summary>
    ''' Adds one panel to the dashboard, drawn like the Flp_Accounts template: a flow panel named
    ''' after its dashboard id with a heading (panel name and period, and the time of the next
    ''' refresh when asked), whose Tag holds the time of that refresh. Tiles go into the panel.
    ''' </summary>
    Private Function Draw_Panel(ByVal Panel_Id As Decimal, ByVal Panel_Text As String, ByVal Period_Text As String, ByVal MyParent As FlowLayoutPanel, ByVal RefreshTime As Integer, ByVal BGcolor As String, ByVal FGcolor As String, ByVal ShowNextUpdateDetails As Boolean) As FlowLayoutPanel
        ' This is called with the same id the new panel is named after, before that panel is
        ' created.
        dispose_Control_in_Flp(MyParent, CStr(Panel_Id))
        Dim New_Flp As New FlowLayoutPanel
        New_Flp.Parent = MyParent
        New_Flp.Name = CStr(Panel_Id)
        New_Flp.AutoSize = Flp_Accounts.AutoSize
        New_Flp.AutoSizeMode = Flp_Accounts.AutoSizeMode
        ' A height of 0 leaves the height unlimited, so the panel can only grow taller. Its width
        ' is capped at the parent's width less 25.
        New_Flp.MaximumSize = New Size(MyParent.Width - 25, 0)
        New_Flp.BackColor = Color.FromArgb(BGcolor)
        New_Flp.ForeColor = Color.FromArgb(FGcolor)
        ' The Tag holds the time of the next refresh. For example, RefreshTime 15 at 10:00 gives
        ' 10:15, and 0 or a negative value gives 11:00.
        New_Flp.Tag = DateAdd(DateInterval.Minute, IIf(RefreshTime > 0, RefreshTime, 60), Now)
        New_Flp.Visible = True

        Dim Lbl_Heading As New Label
        Lbl_Heading.Parent = New_Flp
        Lbl_Heading.Font = Lbl_Panelheading.Font
        Lbl_Heading.ForeColor = New_Flp.ForeColor
        Lbl_Heading.Size = Lbl_Panelheading.Size
        ' A heading reads, for example, "Sales", "Today" and "Next: 10:15" on three lines. The
        ' last line appears only when ShowNextUpdateDetails is True.
        Lbl_Heading.Text = Panel_Text & vbCrLf & Period_Text & IIf(ShowNextUpdateDetails, vbCrLf & "Next: " & Format(New_Flp.Tag, "HH:mm"), "")
        Lbl_Heading.Visible = True
        Return New_Flp
    End Function

    ''' <summary>
    ''' Adds one menu heading (a menu type) inside a Menu panel, drawn like the Flp_Menu template;
    ''' the menu's item tiles go into the returned flow panel.
    ''' </summary>
    Private Function Draw_Panel_Menu(ByVal MenuType_Id As Decimal, ByVal MenuType_Name As String, ByVal MyParent As FlowLayoutPanel, ByVal Period_Text As String, ByVal RefreshTime As Integer, ByVal BGcolor As String, ByVal FGcolor As String) As FlowLayoutPanel
        Dim New_Flp As New FlowLayoutPanel
        New_Flp.Parent = MyParent
        ' The "M" prefix keeps menu panel names apart from Draw_Panel's bare ids, so menu type 4
        ' becomes "M4".
        New_Flp.Name = "M" & MenuType_Id
        New_Flp.AutoSize = Flp_Menu.AutoSize
        New_Flp.AutoSizeMode = Flp_Menu.AutoSizeMode
        ' The width is the parent's maximum width less 10, but never below 200. A parent maximum
        ' of 300 gives 290, and a parent with no maximum (0) gives 200.
        New_Flp.MaximumSize = New Size(Math.Max(MyParent.MaximumSize.Width - 10, 200), 0)
        New_Flp.BackColor = Color.FromArgb(BGcolor)
        New_Flp.ForeColor = Color.FromArgb(FGcolor)
        New_Flp.Visible = True

        Dim Lbl_Heading As New Label
        Lbl_Heading.Parent = New_Flp
        Lbl_Heading.Font = Lbl_PanelHeading_MenuName.Font
        Lbl_Heading.ForeColor = New_Flp.ForeColor
        Lbl_Heading.Size = Lbl_PanelHeading_MenuName.Size
        ' The period line is added only when there is period text.
        Lbl_Heading.Text = MenuType_Name & IIf(Period_Text = "", "", vbCrLf & Period_Text)
        Lbl_Heading.Visible = True
        Return New_Flp
    End Function

    ''' <summary>
    ''' Adds one value tile (a balance and the name of its account or item), drawn like the
    ''' Panel_Account template: the value in the upper half, the name in the lower half.
    ''' </summary>
    Private Sub Draw_Tile(ByVal Value_Text As String, ByVal Name_Text As String, ByVal MyParent As FlowLayoutPanel, ByVal Sz As Size, ByVal BGcolor As String, ByVal FGcolor As String)
        Dim Tile_panel As New Panel
        Tile_panel.Parent = MyParent
        Tile_panel.Size = Sz
        Tile_panel.BackColor = Color.FromArgb(BGcolor)
        Tile_panel.ForeColor = Color.FromArgb(FGcolor)
        Tile_panel.Visible = True

        Dim Lbl_Value As New Label
        Lbl_Value.Parent = Tile_panel
        Lbl_Value.Font = Lbl_AccountValue.Font
        Lbl_Value.TextAlign = Lbl_AccountValue.TextAlign
        Lbl_Value.Top = 0
        Lbl_Value.Left = 0
        Lbl_Value.Width = Sz.Width
        ' Integer division gives the upper half, so a 41-pixel tile gets a 20-pixel value label.
        Lbl_Value.Height = Sz.Height \ 2
        Lbl_Value.Text = Value_Text
        Lbl_Value.Visible = True

        Dim Lbl_Name As New Label
        Lbl_Name.Parent = Tile_panel
        Lbl_Name.Font = Lbl_AccountName.Font
        Lbl_Name.TextAlign = Lbl_AccountName.TextAlign
        Lbl_Name.Top = Sz.Height \ 2
        Lbl_Name.Left = 0
        Lbl_Name.Width = Sz.Width
        ' The name label takes the remainder, 21 of the 41 pixels, so the two labels cover an odd
        ' height with no gap.
        Lbl_Name.Height = Sz.Height - Sz.Height \ 2
        Lbl_Name.Text = Name_Text
        Lbl_Name.Visible = True
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' A left padding of 230 on the MDI parent reserves room for the menu panel, and a padding
        ' of 0 gives that room back when the menu is hidden.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New Padding
            p.Left = 0
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_close.Click
        ' When only two forms are open, this one and one other, the menu and its padding are
        ' restored before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
End Class
