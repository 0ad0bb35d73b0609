' Drives the pending-transactions report form's filter controls: attribute dropdowns filled from
' the database, the side-menu toggle, date-range presets, the setup grid, barcode lookup, and
' paired search lists for representatives, items, parties and item types. The selected values of
' Cmb_Companies and Cmb_FiscalYear scope every query, and most handlers exit early until both are
' numeric. The DateCase field carries the current date preset between clicks, and ToggleDateCase
' applies it. The menu handlers share state with mdiMain through its Padding and Panel1, and they
' update the same-named button on every open form so all of them show the same caption.
Imports System.Windows.Forms.Control
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves all four attribute combos with one query. The attribute column is chosen from the
    ''' last character of the combo's name, so each name must end in a single digit. Distinct values
    ''' come from the union of opening items and sale-tax detail rows, limited to items of the
    ''' selected company and fiscal year. The list is cleared on each drop-down so it follows the
    ''' current selections.
    ''' </summary>
    Private Sub Cmb_Attrib_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Attrib5.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib2.DropDown
        sender.Items.Clear()
        Dim cn As MySqlConnection = New MySqlConnection(myConnectionString)
        cn.Open()
        Dim dtr As MySqlDataReader
        ' Example: sender.name "Cmb_Attrib4" gives Right(..., 1) = "4", so the query selects
        ' attrib4 from both tables.
        Dim cmd As New MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & _
                                " FROM (SELECT attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM items_opening UNION " & _
                                "Select attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id where items.companies_id=" & MyConvertToDecimal(CStr(Cmb_Companies.SelectedValue)) & " and items.fiscalyear_Id=" & MyConvertToDecimal(CStr(Cmb_FiscalYear.SelectedValue)) & " ", conn)
        dtr = cmd.ExecuteReader
        While dtr.Read
            sender.Items.Add(dtr(0))
        End While
        dtr.Close()
        cn.Close()
        ' Sorting is turned on after the items are added, so the filled list is displayed in
        ' alphabetical order.
        sender.Sorted = True
    End Sub

    ''' <summary>
    ''' Showing the menu reserves 230 pixels of left padding on the main MDI form for the panel.
    ''' Hiding it sets the padding back to 0. The caption is changed on every open form, not only
    ''' this one.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim pd As New Padding
            pd.Left = 230
            mdiMain.Padding = pd
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim pd As New Padding
            pd.Left = 0
            mdiMain.Padding = pd
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The form name is compared in upper case, so the main form is skipped whatever its casing.
    ''' Only the direct children of each form are searched, and Exit For stops at the first match.
    ''' Each matching form either triggers a cascade of all MDI children, or is moved to the
    ''' top-left corner and sized to the main form's display area less 7 pixels.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                'this goes thru all open forms and changes
                'the caption for corresponding controls except MDIMAIN
                For Each c As Control In frm.Controls
                    If c.Name = ControlName Then
                        c.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' A count of 2 means only the main form and this report are open. In that case the menu panel
    ''' and its padding are restored before this form is disposed.
    ''' </summary>
    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        If Application.OpenForms.Count = 2 Then
            Dim pd As New Padding
            pd.Left = 230
            mdiMain.Padding = pd

            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Either date label advances DateCase through 0, 1, 2, 3 and back to 0, then applies that
    ''' preset. A value outside 0 to 3 matches no branch and leaves the dates unchanged.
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
    ''' Each preset sets the end time to 23:59:59, so records from the whole last day fall inside
    ''' the range. Cases 1 to 3 build that end value as a string, which is then converted implicitly
    ''' to a Date.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0 'today
                Dt_From.Value = Today
                ' Example: Today is midnight at the start of the day; adding one day gives the
                ' next midnight, and subtracting one second gives 23:59:59 today.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1 'this month
                Dt_From.Value = GetFirstDayOfMonth(Today)
                Dt_To.Value = GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2 'fy
                ' Case 2 uses the calendar year of the system clock, January 1 to December 31, not
                ' the fiscal-year table.
                Dt_From.Value = New Date(DateTime.Now.Year, 1, 1)
                Dt_To.Value = New Date(DateTime.Now.Year, 12, 31) & " 23:59:59"
            Case 3 'via fiscal years table
                ' Case 3 runs only when Global_FiscalYearId is numeric. It reads both dates
                ' through the shared connection conn, so that connection must already be open.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim cmd_Date_From As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim cmd_Date_To As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dt_From.Value = (Date.Parse(CStr(cmd_Date_From.ExecuteScalar))).ToString("MMM dd, yyyy")
                    Dt_To.Value = (Date.Parse(CStr(cmd_Date_To.ExecuteScalar))).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The setup panel is laid exactly over the main panel, and both visibilities are flipped. This
    ''' swaps the panels only if exactly one of them was visible beforehand.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt is the setting name from column 0, and the default answer is the current
        ' value from column 1.
        Dim Names As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' Cancelling or clearing the box returns an empty string, which equals Nothing in a Visual
        ' Basic string comparison, so nothing is saved.
        If Not Names = Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = Names
            ' Column 0 names the database column to update, and backticks inside it are doubled so
            ' it stays one quoted identifier. The form's Tag supplies the vouchertype_id
            ' expression.
            Dim CMD As New MySqlCommand("update vouchertype_reports set `" & Replace(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "`", "``") & "`=@Names where company_id=@CompanyId and fiscalyear_id=@FiscalYearId and vouchertype_id=(" & Me.Tag & ")", conn)
            CMD.Parameters.AddWithValue("@Names", Names)
            CMD.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
            CMD.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
            CMD.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Txt_Barcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Barcode.GotFocus
        ' Selecting all the text lets the next scan replace the old barcode instead of adding to
        ' it.
        Txt_Barcode.SelectAll()
    End Sub

    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Character 13 is Enter. Marking it handled stops the text box from processing the key.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If Txt_Barcode.TextLength > 0 Then
                Dim ds As DataSet = MyDataSet("select * from items where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and VoucherType_Id in (" & Item_VoucherTypeId & ") and barcode='" & MySqlHelper.EscapeString(Txt_Barcode.Text) & "'", "items")
                ' The first matching item fills the item selector. When nothing matches, the
                ' selector's id and text are cleared so no earlier item stays selected.
                If ds.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_Item.MyId = ds.Tables(0).Rows(0)("item_id")
                    SlcMultiCombo_Item.MyText = ds.Tables(0).Rows(0)("item_name")
                Else
                    SlcMultiCombo_Item.MyId = ""
                    SlcMultiCombo_Item.MyText = ""
                End If
                Txt_Barcode.SelectAll()
            Else
                ' Enter on an empty box moves focus to the item selector, so the user can pick the
                ' item by name instead.
                SlcMultiCombo_Item.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists only non-postable items (ispostable = 0) whose names contain the typed text, sorted by
    ''' name. Single quotes in the search text become backticks before the text is bound as a
    ''' parameter.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemClass_Dropdown() Handles SlcMultiCombo_ItemClass.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim Cmd As MySqlCommand = New MySqlCommand("SELECT items.item_id as 'Id', items.item_name as 'Name' FROM items INNER JOIN companies ON items.companies_id = companies.companies_Id INNER JOIN fiscalyear ON items.fiscalyear_id = fiscalyear.fiscalyear_id WHERE (items.ispostable = 0) AND (fiscalyear.fiscalyear_id = " & _
            Cmb_FiscalYear.SelectedValue & ") AND (companies.companies_id = " & Cmb_Companies.SelectedValue & ") and (items.item_name like CONCAT('%', @ItemName, '%')) and items.vouchertype_id in (" & Item_VoucherTypeId & ") ORDER BY items.item_name ", conn)
        Cmd.Parameters.AddWithValue("@ItemName", Replace(SlcMultiCombo_ItemClass.MyText, "'", "`"))

        Dim daCC As New MySqlDataAdapter
        Dim dtCC As New DataTable
        daCC.SelectCommand = Cmd
        daCC.Fill(dtCC)
        SlcMultiCombo_ItemClass.Table = dtCC
        SlcMultiCombo_ItemClass.DisplayMember = "Id"
        SlcMultiCombo_ItemClass.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub Pic_Representative_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Representative.Click
        Tlp_Rep_n.Visible = True
        Tlp_Rep.Visible = False
        ' The search list is refilled as soon as its panel opens, so results show before anything
        ' is typed.
        Call Txt_Representative_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Representative_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Representative_n.Click
        ' Swaps back to the original representative panel without touching the search list.
        Tlp_Rep.Visible = True
        Tlp_Rep_n.Visible = False
    End Sub

    Private Sub Txt_Representative_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Representative_n.TextChanged
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        ' Single quotes are removed from the search text before escaping. Only postable
        ' customer_type rows with a voucher type in rep_VoucherTypeId are listed, unsorted.
        FillListBox(Lst_Representative_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " WHERE " & _
                      " customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like '%" & MySqlHelper.EscapeString(Replace(Txt_Representative_n.Text, "'", "")) & "%'", "")
    End Sub

    Private Sub Pic_Item_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Item.Click
        Tlp_Item_n.Visible = True
        Tlp_Item.Visible = False
        Call Txt_Item_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Item_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Item_n.Click
        Tlp_Item.Visible = True
        Tlp_Item_n.Visible = False
    End Sub

    Private Sub Txt_Item_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Item_n.TextChanged
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        ' Lists postable items of the item voucher types whose names contain the typed text,
        ' ordered by name.
        FillListBox(Lst_Item_n, "items", "items.item_id", "items.item_name", " WHERE " & _
                      " items.ispostable=1 and items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ") and item_name like '%" & MySqlHelper.EscapeString(Replace(Txt_Item_n.Text, "'", "")) & "%' order by item_name", "")
    End Sub

    Private Sub Pic_Party_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Customer.Click
        Tlp_Party_n.Visible = True
        Tlp_Party.Visible = False
        Call Txt_Party_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Party_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Party_n.Click
        Tlp_Party.Visible = True
        Tlp_Party_n.Visible = False
    End Sub

    Private Sub Txt_Party_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Party_n.TextChanged
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        ' Unlike the other search lists, parties are not filtered on ispostable. They are limited
        ' to Party_VoucherTypeId and ordered by name.
        FillListBox(Lst_Party_n, "customers", "customers.customer_id", "customers.customer_name", " WHERE " & _
            " customers.companies_id=" & Cmb_Companies.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Party_VoucherTypeId & ") and customer_name like '%" & MySqlHelper.EscapeString(Replace(Txt_Party_n.Text, "'", "")) & "%' order by customer_name", "")
    End Sub

    Private Sub Pic_Itemtype_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_ItemType.Click
        Tlp_ItemType_n.Visible = True
        Tlp_ItemType.Visible = False
        Call Txt_Itemtype_n_TextChanged(sender, e)
    End Sub

    Private Sub Pic_Itemtype_n_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_ItemType_n.Click
        Tlp_ItemType.Visible = True
        Tlp_ItemType_n.Visible = False
    End Sub

    Private Sub Txt_Itemtype_n_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_ItemType_n.TextChanged
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        ' Item types also come from the customer_type table and are told apart from
        ' representatives only by ItemType_VoucherTypeId. They are ordered by name.
        FillListBox(Lst_ItemType_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " WHERE " & _
                      " customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & ItemType_VoucherTypeId & ") and customertype_name like '%" & MySqlHelper.EscapeString(Replace(Txt_ItemType_n.Text, "'", "")) & "%' order by customertype_name", "")
    End Sub
End Class
