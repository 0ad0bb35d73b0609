' Supplies the filter controls of a sales-tax report form and the buttons around them. Each
' lookup, whether a multi-column combo, a plain combo or a search list box, is loaded from MySQL
' for the company in Cmb_Companies and the fiscal year in Cmb_FiscalYear, so both must hold a
' value before any list opens. Each picture-button pair switches between a single-pick panel and a
' search panel and refills the list at once. The other handlers toggle the MDI side menu, cycle
' the date range, save setup values back to vouchertype_reports and turn a scanned barcode into an
' item choice. Every command built here runs on the shared conn, which must already be open for
' the reader, scalar and update calls.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

#Region "SlcMultiCombo_Middleman_Dropdown"
    ''' <summary>
    ''' Runs each time the middleman combo drops down, so the list always reflects the current
    ''' company, fiscal year and typed text. It keeps only postable customer_type rows whose voucher
    ''' type is in middleman_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_Middleman_Dropdown() Handles SlcMultiCombo_Middleman.Dropdown

        ' middleman_VoucherTypeId is pasted into IN ( ), so it must be one id or a comma-separated
        ' list such as 3,7. Company and year are pasted as raw values, so with no selection the
        ' SQL reads company_id= and MySQL rejects it.
        Dim cmdDropdown As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & middleman_VoucherTypeId & ") and customertype_name like @SearchText", conn)
        ' The text is wrapped in % so the LIKE search finds a match anywhere in the name.
        cmdDropdown.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Middleman.MyText & "%")
        Dim dtbDropdown As New DataTable
        Dim daDropdown As New MySqlDataAdapter
        daDropdown.SelectCommand = cmdDropdown
        ' Fill opens and closes conn itself if it is closed, so this path does not need the
        ' connection left open.
        daDropdown.Fill(dtbDropdown)
        SlcMultiCombo_Middleman.Table = dtbDropdown
        ' The combo is told to show the Id column; Name is still listed beside it through
        ' ColumnsToDisplay.
        SlcMultiCombo_Middleman.DisplayMember = "id"
        SlcMultiCombo_Middleman.ColumnsToDisplay = {"Id", "Name"}

    End Sub
#End Region

#Region "SlcMultiCombo_Zone_Dropdown"
    ''' <summary>
    ''' Same query and binding as the middleman combo; only the voucher-type list differs, so
    ''' zone_VoucherTypeId picks which customer_type rows count as zones.
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_Dropdown() Handles SlcMultiCombo_Zone.Dropdown

        Dim cmdDropdown As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & zone_VoucherTypeId & ") and customertype_name like @SearchText", conn)
        cmdDropdown.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Zone.MyText & "%")
        Dim dtbDropdown As New DataTable
        Dim daDropdown As New MySqlDataAdapter
        daDropdown.SelectCommand = cmdDropdown
        daDropdown.Fill(dtbDropdown)
        SlcMultiCombo_Zone.Table = dtbDropdown
        SlcMultiCombo_Zone.DisplayMember = "id"
        SlcMultiCombo_Zone.ColumnsToDisplay = {"Id", "Name"}

    End Sub
#End Region

    ''' <summary>
    ''' The list is rebuilt on every drop-down, so letter heads follow any change of company or
    ''' fiscal year made after the form opened.
    ''' </summary>
    Private Sub Cmb_LetterHeads_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeads.DropDown
        FillComboBox(Cmb_LetterHeads, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Cmb_Companies.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue, "-ALL-")
    End Sub
    ''' <summary>
    ''' One handler serves four combos, and the last character of the sender's name picks the
    ''' column, so Cmb_Attrib3 reads attrib3. Renaming a combo so it no longer ends in its digit
    ''' breaks the query. The UNION collects values used either in item openings or in sale-tax
    ''' detail rows, and the join to items keeps only the chosen company and year.
    ''' </summary>
    Private Sub Cmb_Attrib_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown

        ' sender is typed Object, so Items, name and Sorted are resolved late-bound at run time.
        sender.Items.Clear()
        Dim cn As New MySqlConnection(myConnectionString)
        cn.Open()
        Dim rd As MySqlDataReader
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" & Strings.Right(sender.name, 1) & " FROM (SELECT attrib" & Strings.Right(sender.name, 1) & ",item_id FROM items_opening UNION Select attrib" & Strings.Right(sender.name, 1) & ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id where items.companies_id=" & MyConvertToDecimal(Cmb_Companies.SelectedValue) & " and items.fiscalyear_Id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " ", conn)
        ' The reader runs on conn, so that connection must be open and must have no other reader
        ' open on it.
        rd = cmd.ExecuteReader
        While rd.Read
            sender.Items.Add(rd(0))
        End While
        ' The reader is closed here so conn can serve the next command; MySQL allows only one open
        ' reader per connection.
        rd.Close()
        cn.Close()

        ' Sorting after the load gives alphabetical order no matter what order the UNION returns.
        sender.Sorted = True

    End Sub

#Region "Show Hide Menu"
    ''' <summary>
    ''' The menu state is read from mdiMain.TableLayoutPanel1. When hidden, a 230-pixel left padding
    ''' makes room for the side panel; when shown, the padding returns to 0. The button caption is
    ''' then changed on every open child form so they all agree.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click

        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim MenuPadding As New Padding
            MenuPadding.Left = 230
            mdiMain.Padding = MenuPadding
            ' Padding is set first, so the helper's resizing works from the MDI display area after
            ' the padding change.
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim MenuPadding As New Padding
            MenuPadding.Left = 0
            mdiMain.Padding = MenuPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Only the top-level controls of each form are searched, so a button nested inside a panel is
    ''' not found. On the first match the caption is set and the form is laid out again: a cascade
    ''' of all MDI children when AutoCascadeWindow is 1, otherwise the form fills the MDI area less
    ''' 7 pixels each way. A 1000-by-600 area, for example, gives a 993-by-593 form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)

        For Each frm As Form In My.Application.OpenForms
            ' The name is upper-cased so that mdiMain is skipped whatever its casing.
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctl As Control In frm.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Exit For stops the control search for this form only; the outer loop
                        ' goes on to the next form.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' A count of 2 means only this form and mdiMain are open. Closing this form then leaves no
    ''' child, so the side menu and its padding are put back before Dispose.
    ''' </summary>
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click

        If My.Application.OpenForms.Count = 2 Then
            Dim MenuPadding As New Padding
            MenuPadding.Left = 230
            mdiMain.Padding = MenuPadding
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Either label moves DateCase one step around 0, 1, 2, 3 and back to 0, then applies the
    ''' range. A DateCase outside 0 to 3 matches no branch, and nothing changes.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click, Label10.Click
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
    ''' In every case Dt_From is set to the start of the period and Dt_To to 23:59:59 on its last
    ''' day. Case 0 gets that time by adding one day to today's midnight and taking away one second.
    ''' </summary>
    Private Sub ToggleDateCase()

        Select Case DateCase
            Case = 0 '-- Normal Case (Current Date)
                Dt_From.Value = Today
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case = 1  '-- Monthly Case (Current Month)
                Dt_From.Value = GetFirstDayOfMonth(Today)
                ' Date and time are joined into text, and the text is converted back to a Date
                ' when assigned, so the conversion follows the current culture's date format.
                Dt_To.Value = GetLastDayOfMonth(Today) & " 23:59:59"
            Case = 2  '-- Yearly Case (Current Year)
                Dt_From.Value = New Date(DateTime.Now.Year, 1, 1)
                Dt_To.Value = (New Date(DateTime.Now.Year, 12, 31)) & " 23:59:59"
            Case = 3  '-- Fiscal Year Case 
                ' This case uses Global_FiscalYearId, not the year chosen in Cmb_FiscalYear, and
                ' does nothing unless that id is numeric.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim cmd As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim cmd1 As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    ' Each bound is read with its own scalar query, formatted as text and
                    ' converted back to a Date on assignment, so conn must be open here.
                    Dt_From.Value = Date.Parse(cmd.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(cmd1.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select

    End Sub


#Region "Setup and Double click Save"
    ''' <summary>
    ''' Panel_Setup is given Panel_Main's place and size, and both visibilities are flipped, so each
    ''' click swaps which panel is shown.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub
    ''' <summary>
    ''' Each setup row holds a vouchertype_reports column name in cell 0 and its value in cell 1.
    ''' The name is the InputBox prompt and the current value its default.
    ''' </summary>
    Private Sub Grd_Setup_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim NewValue As String
        NewValue = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' InputBox returns an empty string on Cancel, and the empty string equals Nothing in this
        ' comparison, so Cancel or a blank entry leaves both grid and table unchanged.
        If NewValue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = NewValue
            ' The column name from cell 0 is spliced into the SQL, while the value goes in as a
            ' parameter. The row is chosen by company, fiscal year and the voucher type held in
            ' Me.Tag.
            Dim cmd As New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@NewValue where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn) : cmd.Parameters.AddWithValue("@NewValue", NewValue) : cmd.ExecuteNonQuery()
        End If
    End Sub
#End Region

#Region "Barcode Entery"
    ''' <summary>
    ''' Selecting all on focus lets the next scan replace the old code instead of adding to it.
    ''' </summary>
    Private Sub Txt_Barcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Barcode.GotFocus
        Txt_Barcode.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter (code 13) is marked handled, so the key goes no further. With text present, the
    ''' barcode is looked up among the company's items for the year: the first match fills the item
    ''' combo's id and text, and no match clears both. An empty Enter moves focus to the item combo
    ''' instead.
    ''' </summary>
    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        If (Asc(e.KeyChar) = 13) Then
            e.Handled = True
            If Txt_Barcode.TextLength > 0 Then
                Dim ds As DataSet = MyDataSet("select * from items where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and VoucherType_Id in (" & Item_VoucherTypeId & ") and barcode='" & MySqlHelper.EscapeString(Txt_Barcode.Text) & "'", "items")
                If ds.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_Item.MyId = ds.Tables(0).Rows(0)("item_id")
                    SlcMultiCombo_Item.MyText = ds.Tables(0).Rows(0)("item_name")
                Else
                    SlcMultiCombo_Item.MyId = ""
                    SlcMultiCombo_Item.MyText = ""
                End If
                ' The text is selected again so a scanner can send the next code straight away.
                Txt_Barcode.SelectAll()
            Else
                SlcMultiCombo_Item.Focus()
            End If
        End If
    End Sub
#End Region

#Region "SlcMultiCombo ItemClass Dropdown"
    ''' <summary>
    ''' Item classes are the item rows with ispostable = 0, where the item search list uses
    ''' ispostable = 1. Joining to companies and fiscalyear keeps only rows for the chosen pair,
    ''' ordered by name.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemClass_Dropdown() Handles SlcMultiCombo_ItemClass.Dropdown

        Dim cmdDropdown As New MySqlCommand("SELECT items.item_id as 'Id', items.item_name as 'Name' FROM items INNER JOIN companies ON items.companies_id = companies.companies_Id INNER JOIN fiscalyear ON items.fiscalyear_id = fiscalyear.fiscalyear_id WHERE (items.ispostable = 0) AND (fiscalyear.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (companies.companies_id = " & Cmb_Companies.SelectedValue & ") and (items.item_name like @SearchText) and items.vouchertype_id in (" & Item_VoucherTypeId & ") ORDER BY items.item_name ", conn)
        cmdDropdown.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_ItemClass.MyText & "%")
        Dim dtbDropdown As New DataTable
        Dim daDropdown As New MySqlDataAdapter
        daDropdown.SelectCommand = cmdDropdown
        daDropdown.Fill(dtbDropdown)
        SlcMultiCombo_ItemClass.Table = dtbDropdown
        SlcMultiCombo_ItemClass.DisplayMember = "Id"
        SlcMultiCombo_ItemClass.ColumnsToDisplay = {"Id", "Name"}

    End Sub
#End Region

#Region "Representative"
    ''' <summary>
    ''' Showing the search panel calls the text handler directly, so the list fills for the current
    ''' text without waiting for a keystroke.
    ''' </summary>
    Private Sub Pic_Representative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Representative.Click
        Tlp_Rep_n.Visible = True
        Tlp_Rep.Visible = False
        Txt_Representative_n_TextChanged(sender, e)
    End Sub
    Private Sub Pic_Representative_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Representative_n.Click
        Tlp_Rep.Visible = True
        Tlp_Rep_n.Visible = False
    End Sub
    Private Sub Txt_Representative_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Representative_n.TextChanged
        Dim Condstr As String
        ' The search text is escaped with MySqlHelper.EscapeString before it goes inside the
        ' quoted '%...%' pattern, so a quote typed by the user stays part of the search text.
        Condstr = " WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like '%" & MySqlHelper.EscapeString(Txt_Representative_n.Text) & "%'"
        FillListBox(Lst_Representative_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", Condstr, "")
    End Sub
#End Region

#Region "Item"
    Private Sub Pic_Item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Item.Click
        Tlp_Item_n.Visible = True
        Tlp_Item.Visible = False
        Txt_Item_n_TextChanged(sender, e)
    End Sub
    Private Sub Pic_Item_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Item_n.Click
        Tlp_Item.Visible = True
        Tlp_Item_n.Visible = False
    End Sub
    Private Sub Txt_Item_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Item_n.TextChanged
        Dim Condstr As String
        ' The condition also carries ORDER BY item_name, so it has to stay the final clause of the
        ' query.
        Condstr = " WHERE  items.ispostable=1 and items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ") and item_name like '%" & MySqlHelper.EscapeString(Txt_Item_n.Text) & "%' order by item_name"
        FillListBox(Lst_Item_n, "items", "items.item_id", "items.item_name", Condstr, "")
    End Sub
#End Region

#Region "Party"
    Private Sub Pic_Party_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Customer.Click
        Tlp_Party_n.Visible = True
        Tlp_Party.Visible = False
        Txt_Party_n_TextChanged(sender, e)
    End Sub
    Private Sub Pic_Party_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Party_n.Click
        Tlp_Party.Visible = True
        Tlp_Party_n.Visible = False
    End Sub
    Private Sub Txt_Party_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Party_n.TextChanged
        Dim Condstr As String
        ' Customers are filtered by Party_VoucherTypeId with no ispostable test, unlike the other
        ' lists.
        Condstr = " WHERE  customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Party_VoucherTypeId & ") and customer_name like '%" & MySqlHelper.EscapeString(Txt_Party_n.Text) & "%' order by customer_name"
        FillListBox(Lst_Party_n, "customers", "customers.customer_id", "customers.customer_name", Condstr, "")
    End Sub
#End Region

#Region "ItemType Search Click"
    ''' <summary>
    ''' Item types are kept in customer_type and told apart from representatives only by
    ''' ItemType_VoucherTypeId.
    ''' </summary>
    Private Sub Pic_Itemtype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ItemType.Click
        Tlp_ItemType_n.Visible = True
        Tlp_ItemType.Visible = False
        Txt_Itemtype_n_TextChanged(sender, e)
    End Sub
    Private Sub Pic_Itemtype_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ItemType_n.Click
        Tlp_ItemType.Visible = True
        Tlp_ItemType_n.Visible = False
    End Sub
    Private Sub Txt_Itemtype_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_ItemType_n.TextChanged
        Dim Condstr As String
        Condstr = " WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & ItemType_VoucherTypeId & ") and customertype_name like '%" & MySqlHelper.EscapeString(Txt_ItemType_n.Text) & "%' order by customertype_name"
        FillListBox(Lst_ItemType_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", Condstr, "")
    End Sub
#End Region

End Class
