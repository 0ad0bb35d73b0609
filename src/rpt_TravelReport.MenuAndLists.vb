' Handles the form's finder drop-downs, checked-list filters, date-range shortcut, barcode lookup,
' setup panel and side menu. Each finder and list queries rows for the company and fiscal year
' chosen in the combos, limited by the vouchertype lists held in the class fields. What the user
' selects in them is read later by MakeCriteria. The menu and close handlers change the padding
' and menu panel of the main MDI window, which every open form shares.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports MySql.Data.MySqlClient

Imports System.Data.OleDb


Public Delegate Sub ThumbnailControllerEventHandler(ByVal sender As Object, ByVal e As ThumbnailControllerEventArgs)
Partial Public Class rpt_TravelReport
    Inherits System.Windows.Forms.Form

    Private Sub SlcMultiCombo_Middleman_Dropdown() Handles SlcMultiCombo_Middleman.Dropdown
        Dim mySql As String
        ' Lists postable customer_type rows of the current company and year whose vouchertype is
        ' in middleman_VoucherTypeId and whose name contains the typed text; single quotes are
        ' removed from that text before it goes inside the quoted pattern. MakeCriteria compares
        ' this finder's MyId with saletax_m.middleman_id.
        mySql = "SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & middleman_VoucherTypeId & ") and customertype_name like '%" & Replace(SlcMultiCombo_Middleman.MyText, "'", "") & "%'"


        Dim cmd As New MySqlCommand(mySql, conn)

        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)


        SlcMultiCombo_Middleman.Table = dt
        SlcMultiCombo_Middleman.DisplayMember = "id"
        SlcMultiCombo_Middleman.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_Zone_Dropdown() Handles SlcMultiCombo_Zone.Dropdown
        Dim mySql As String
        ' Same lookup as the middleman finder, limited to zone_VoucherTypeId; MakeCriteria matches
        ' its id against customers.zone_id.
        mySql = "SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & zone_VoucherTypeId & ") and customertype_name like '%" & Replace(SlcMultiCombo_Zone.MyText, "'", "") & "%'"


        Dim cmd As New MySqlCommand(mySql, conn)

        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)


        SlcMultiCombo_Zone.Table = dt
        SlcMultiCombo_Zone.DisplayMember = "id"
        SlcMultiCombo_Zone.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub Cmb_LetterHeads_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeads.DropDown
        ' Letterheads are limited to the current company and fiscal year and are reloaded on each
        ' open, so a change of either combo shows in the next drop-down; FillComboBox is also
        ' given an extra -ALL- entry.
        FillComboBox(Cmb_LetterHeads, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Cmb_Companies.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue, "-ALL-")
    End Sub

    ''' <summary>
    ''' One handler serves the four attribute combos: the last character of the sender's name picks
    ''' the column, e.g. Cmb_Attrib3 reads attrib3.
    ''' </summary>
    Private Sub Cmb_Attrib_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown
        ' The list is cleared first, so every open rebuilds it rather than appending duplicates.
        sender.Items.Clear()
        Dim myReader As MySqlDataReader
        Dim myConnection As New MySqlConnection(myConnectionString)
        myConnection.Open()


        ' The union of opening stock and sale detail rows gives each value that occurs for the
        ' items of the current company and year, and DISTINCT lists each value once. The chosen
        ' text becomes an exact-match filter on the matching saletax_d attribute in MakeCriteria.
        Dim cmd As New MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & " FROM (SELECT attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM items_opening UNION Select attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id where items.companies_id=" & MyConvertToDecimal(Cmb_Companies.SelectedValue) & " and items.fiscalyear_Id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " ", conn)


        myReader = cmd.ExecuteReader
        While myReader.Read()

            sender.Items.Add(myReader.Item(0))
        End While
        myReader.Close()
        myConnection.Close()
        ' Setting Sorted after the fill puts the values in alphabetical order for display.
        sender.Sorted = True

    End Sub

    ''' <summary>
    ''' Toggles the side menu: a 230-pixel left padding on the main window leaves room for Panel1
    ''' when it is shown, and zero padding gives that room back.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If Not mdiMain.TableLayoutPanel1.Visible Then
            mdiMain.Padding = New System.Windows.Forms.Padding(230, 0, 0, 0)
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            mdiMain.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")

            mdiMain.Panel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Renames the button on each open child form and then lays the forms out again, because the
    ''' padding change alters the main window's usable area. Only controls placed directly on a form
    ''' are searched, and the search stops at the first match on each form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            ' The main window is skipped by name, regardless of letter case.
            If UCase(frm.Name) = "MDIMAIN" Then Continue For
            For Each c As Control In frm.Controls
                If c.Name = ControlName Then
                    c.Text = NewText
                    ' With AutoCascadeWindow = 1, the MDI children are cascaded once for each
                    ' matched form; otherwise each matched form is moved to 0,0 and sized to the
                    ' main window's display area less 7 pixels each way.
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
                    Else
                        frm.Left = 0
                        frm.Top = 0
                        frm.Width = mdiMain.DisplayRectangle.Width - 7
                        frm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' Two open forms means the main window and this one, so closing this form leaves no child,
        ' and the menu panel is brought back.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New System.Windows.Forms.Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each click on either label steps the date preset to month, year, fiscal year, then today,
    ''' and round again.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click, Label10.Click

        If DateCase = 0 Then
            DateCase = 1
            ToggleDateCase()
        ElseIf DateCase = 1 Then
            DateCase = 2
            ToggleDateCase()
        ElseIf DateCase = 2 Then
            DateCase = 3
            ToggleDateCase()
        ElseIf DateCase = 3 Then
            DateCase = 0
            ToggleDateCase()
        End If
    End Sub

    ''' <summary>
    ''' Sets Dt_From and Dt_To for the current DateCase; every case ends Dt_To at 23:59:59, so the
    ''' last day is fully included in the date filters.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase

            Case 0 'Toaday
                Dt_From.Value = Today
                ' Adding a day and taking away one second gives the last second of today, e.g.
                ' 00:00:00 tomorrow minus 1 s is 23:59:59 today.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1 ' Month
                Dt_From.Value = GetFirstDayOfMonth(Today)
                ' The date and time are joined as text, and the string is converted back to a Date
                ' when assigned.
                Dt_To.Value = GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2 ' Year
                Dt_From.Value = New Date(DateTime.Now.Year, 1, 1)
                Dt_To.Value = New Date(DateTime.Now.Year, 12, 31) & " 23:59:59"
            Case 3 ' Fiscal Year
                ' The range comes from the fiscalyear row for Global_FiscalYearId, not from the
                ' Cmb_FiscalYear choice; when that id is not numeric, the dates stay unchanged.
                If IsNumeric(Global_FiscalYearId) Then

                    Dim cmd As MySqlCommand = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim cmd1 As MySqlCommand = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)

                    Dt_From.Value = Date.Parse(cmd.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(cmd1.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select
    End Sub

    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        ' The setup panel takes the main panel's place and size, and both visibilities flip
        ' together, so each click swaps one panel for the other.
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt shows the column name as its text and the current value as its default.
        Dim Str_Modify As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' Cancel and an empty answer both give an empty string, which equals Nothing here, so
        ' neither changes the grid or the database; a value cannot be cleared to empty this way.
        If Not Str_Modify = Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = Str_Modify
            ' The grid's first cell supplies the column name, and the new value goes in as a
            ' parameter; the row updated is the one matched by company, fiscal year and this
            ' screen's vouchertype.
            Dim cmd As MySqlCommand = New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
            cmd.Parameters.AddWithValue("@value", Str_Modify)
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Txt_Barcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Barcode.GotFocus
        ' Selecting the whole text lets the next scan replace the previous code.
        Txt_Barcode.SelectAll()
    End Sub

    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Enter is swallowed so it goes no further; a non-empty code is looked up, and an empty
        ' one moves focus to the item finder.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            If Txt_Barcode.TextLength > 0 Then

                ' Backslashes and single quotes are doubled so the code keeps its exact characters
                ' inside the MySQL string literal; only items of Item_VoucherTypeId in the current
                ' company and year match.
                Dim DTbl As DataSet = MyDataSet("select * from items where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and VoucherType_Id in (" & Item_VoucherTypeId & ") and barcode='" & Replace(Replace(Txt_Barcode.Text, "\", "\\"), "'", "''") & "'", "items")
                ' The first matching item fills the item finder; no match clears it, which removes
                ' the single-item filter from MakeCriteria.
                If DTbl.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_Item.MyId = DTbl.Tables(0).Rows(0).Item("item_id")
                    SlcMultiCombo_Item.MyText = DTbl.Tables(0).Rows(0).Item("item_name")
                Else
                    SlcMultiCombo_Item.MyId = ""
                    SlcMultiCombo_Item.MyText = ""
                End If
                Txt_Barcode.SelectAll()
            Else
                SlcMultiCombo_Item.Focus()
            End If
        End If
    End Sub

    Private Sub SlcMultiCombo_ItemClass_Dropdown() Handles SlcMultiCombo_ItemClass.Dropdown
        Dim mySql As String
        ' Classes are items with ispostable = 0, listed by name, and quotes in the typed text
        ' become backticks. MakeCriteria compares the chosen id with items.head_Itemid.
        mySql = "SELECT items.item_id as 'Id', items.item_name as 'Name' FROM items INNER JOIN companies ON items.companies_id = companies.companies_Id INNER JOIN fiscalyear ON items.fiscalyear_id = fiscalyear.fiscalyear_id WHERE (items.ispostable = 0) AND (fiscalyear.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (companies.companies_id = " & Cmb_Companies.SelectedValue & ") and (items.item_name like '%" & Replace(SlcMultiCombo_ItemClass.MyText, "'", "`") & "%') and items.vouchertype_id in (" & Item_VoucherTypeId & ") ORDER BY items.item_name "

        Dim cmd As New MySqlCommand(mySql, conn)

        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)


        SlcMultiCombo_ItemClass.Table = dt
        SlcMultiCombo_ItemClass.DisplayMember = "Id"
        SlcMultiCombo_ItemClass.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

#Region "Params"

    ''' <summary>
    ''' Each picture pair swaps a filter between its single finder panel and its checked-list panel;
    ''' opening the list fills it at once from the current search text.
    ''' </summary>
    Private Sub Pic_Representative_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Representative.Click
        Tlp_Rep_n.Visible = True
        Tlp_Rep.Visible = False
        Txt_Representative_n_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Only visibility changes here. Checks already made in the representative list stay, and
    ''' MakeCriteria adds their in-clause whether or not the list is showing.
    ''' </summary>
    Private Sub Pic_Representative_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Representative_n.Click
        Tlp_Rep.Visible = True
        Tlp_Rep_n.Visible = False
    End Sub

    Private Sub Txt_Representative_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Representative_n.TextChanged
        ' Runs on every keystroke, reloading postable representatives of the current company and
        ' year whose name contains the text.
        FillListBox(Lst_Representative_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like '%" & Replace(Txt_Representative_n.Text, "'", "") & "%'", "")
    End Sub

    Private Sub Pic_Item_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Item.Click
        Tlp_Item_n.Visible = True
        Tlp_Item.Visible = False
        Txt_Item_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Item_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Item_n.Click
        Tlp_Item.Visible = True
        Tlp_Item_n.Visible = False
    End Sub

    Private Sub Txt_Item_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Item_n.TextChanged
        FillListBox(Lst_Item_n, "items", "items.item_id", "items.item_name", " WHERE  items.ispostable=1 and items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ") and item_name like '%" & Replace(Txt_Item_n.Text, "'", "") & "%' order by item_name", "")
    End Sub

    Private Sub Pic_Party_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Customer.Click
        Tlp_Party_n.Visible = True
        Tlp_Party.Visible = False
        Txt_Party_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Party_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Party_n.Click
        Tlp_Party.Visible = True
        Tlp_Party_n.Visible = False
    End Sub

    Private Sub Txt_Party_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Party_n.TextChanged
        ' Unlike the other lists, parties are not limited by ispostable.
        FillListBox(Lst_Party_n, "customers", "customers.customer_id", "customers.customer_name", " WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Party_VoucherTypeId & ") and customer_name like '%" & Replace(Txt_Party_n.Text, "'", "") & "%' order by customer_name", "")
    End Sub

    Private Sub Pic_Itemtype_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_ItemType.Click
        Tlp_ItemType_n.Visible = True
        Tlp_ItemType.Visible = False
        Txt_Itemtype_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Itemtype_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_ItemType_n.Click
        ' MakeCriteria reads the item-type list only while Tlp_ItemType_n is visible, so hiding it
        ' here drops that filter and lets the single item-type finder apply instead.
        Tlp_ItemType.Visible = True
        Tlp_ItemType_n.Visible = False
    End Sub

    Private Sub Txt_Itemtype_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_ItemType_n.TextChanged
        ' Item types are taken from customer_type rows whose vouchertype is in
        ' ItemType_VoucherTypeId, ordered by name.
        FillListBox(Lst_ItemType_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & ItemType_VoucherTypeId & ") and customertype_name like '%" & Replace(Txt_ItemType_n.Text, "'", "") & "%' order by customertype_name", "")
    End Sub

#End Region

End Class
