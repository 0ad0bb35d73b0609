' Event handlers for a sales-tax report form. They fill attribute drop-downs from the database,
' show or hide the main menu panel, cycle date-range presets, switch to an editable setup grid and
' look up an item by scanned barcode. The company and fiscal-year combo selections act as shared
' filters for the queries. The drop-down handler opens and closes its own connection, while the
' date, setup and barcode code use the shared `conn`, which must already be open.
Imports Microsoft.Win32
Imports System
Imports System.IO.StringReader
Imports System.IO.StringWriter
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports BarcodeLib
Imports System.Management
Imports System.IO.File
Partial Public Class rpt_SaleTaxReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves four combos, and the last character of the sender's name picks the
    ''' column. For example, Cmb_Attrib3 lists attrib3 values taken from both opening stock and
    ''' sale-tax detail rows, limited to items of the selected company and fiscal year.
    ''' </summary>
    Private Sub Cmb_Attrib_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown
        ' Clearing first means every drop-down reloads current values instead of appending
        ' duplicates.
        sender.Items.Clear()
        Dim conx As New MySqlConnection(myConnectionString)
        conx.Open()
        Dim Com1 As MySqlCommand = New MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" + Microsoft.VisualBasic.Right(sender.name, 1) + " FROM (SELECT attrib" + Microsoft.VisualBasic.Right(sender.name, 1) + ",item_id FROM items_opening UNION Select attrib" + Microsoft.VisualBasic.Right(sender.name, 1) + ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id where items.companies_id=" & MyConvertToDecimal(Cmb_Companies.SelectedValue) & " and items.fiscalyear_Id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " ", conx)
        Dim Reader As MySqlDataReader = Com1.ExecuteReader
        While Reader.Read
            sender.Items.Add(Reader.Item(0))
        End While
        Reader.Close()
        conx.Close()
        ' Setting Sorted after filling puts the loaded values in alphabetical order.
        sender.Sorted = True
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' When the menu is shown, a 230-pixel left padding reserves room for the panel, and the
        ' button caption on every open form is changed so all forms agree.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            mdiMain.Padding = New Padding(0, 0, 0, 0)
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Forms whose name is MDIMAIN in any letter case are skipped. Only a form's top-level controls
    ''' are searched, not controls inside containers. After a match, the form is either cascaded or
    ''' stretched to the main client area less 7 pixels, and the search of that form stops.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each ChildForm As Form In My.Application.OpenForms
            If UCase(ChildForm.Name) <> "MDIMAIN" Then
                For Each FormControl As Control In ChildForm.Controls
                    If FormControl.Name = ControlName Then
                        FormControl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)

                        Else
                            ChildForm.Left = 0
                            ChildForm.Top = 0
                            ChildForm.Width = mdiMain.DisplayRectangle.Width - 7
                            ChildForm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub


    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        ' With exactly two open forms, closing this one leaves one other open, so the menu panel
        ' and its padding are restored first.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each click moves DateCase through 0, 1, 2, 3 and back to 0, then applies that preset. A
    ''' value outside 0 to 3 is left alone and no preset is applied.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click, Label9.Click
        If DateCase = 0 Then
            DateCase = 1
            Call ToggleDateCase()
        ElseIf DateCase = 1 Then
            DateCase = 2
            Call ToggleDateCase()
        ElseIf DateCase = 2 Then
            DateCase = 3
            Call ToggleDateCase()
        ElseIf DateCase = 3 Then
            DateCase = 0
            Call ToggleDateCase()
        End If
    End Sub
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0
                Dt_From.Value = Today
                ' Midnight tomorrow minus one second gives 23:59:59 today, so the range covers the
                ' whole day.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1
                Dt_From.Value = GetFirstDayOfMonth(Today)
                ' The date text plus " 23:59:59" is converted back to a Date, so the range ends at
                ' the last second of the month.
                Dt_To.Value = GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2
                Dt_From.Value = New Date(Date.Now.Year, 1, 1)
                Dt_To.Value = New Date(Date.Now.Year, 12, 31) & " 23:59:59"
            Case 3
                ' The fiscal-year preset runs only when the global id is numeric; otherwise both
                ' pickers keep their previous values.
                If IsNumeric(Global_FiscalYearId) Then

                    Dim Com1 As MySqlCommand = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim Com2 As MySqlCommand = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    ' Formatting to "MMM dd, yyyy" before assigning drops any time of day from the
                    ' stored dates.
                    Dt_From.Value = Date.Parse(Com1.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(Com2.ExecuteScalar).ToString("MMM dd, yyyy")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The setup panel is laid exactly over the main panel. Flipping both Visible flags swaps which
    ''' one shows, provided exactly one starts visible.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt is the setting name from column 0, and the default text is its current value
        ' from column 1.
        Dim i As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' A cancelled or empty entry changes neither the grid nor the database.
        If i <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = i
            Dim ColumnName As String = Convert.ToString(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value)
            ' The setting name becomes a backtick-quoted column name, with embedded backticks
            ' doubled. The form's Tag supplies the voucher-type condition.
            Dim Com1 As MySqlCommand = New MySqlCommand("update vouchertype_reports set `" & ColumnName.Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(" & Me.Tag & ")", conn)
            Com1.Parameters.AddWithValue("@value", i)
            Com1.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            Com1.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Com1.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Txt_Barcode_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_Barcode.GotFocus
        ' Selecting everything lets the next scan replace the previous code.
        Txt_Barcode.SelectAll()
    End Sub


    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Enter (character 13) starts the lookup, and Handled stops the key from reaching the text
        ' box.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If Txt_Barcode.TextLength > 0 Then
                Dim ds As DataSet = MyDataSet("select * from items where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and VoucherType_Id=" & Item_VoucherTypeId & " and barcode='" & MySqlHelper.EscapeString(Txt_Barcode.Text) & "'", "items")
                ' The first matching item within the company, fiscal year and item voucher type is
                ' selected. With no match, the item picker is cleared.
                If ds.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_Item.MyId = ds.Tables(0).Rows(0).Item("item_id")
                    SlcMultiCombo_Item.MyText = ds.Tables(0).Rows(0).Item("item_name")
                Else
                    SlcMultiCombo_Item.MyId = ""
                    SlcMultiCombo_Item.MyText = ""
                End If
                Txt_Barcode.SelectAll()
            Else
                ' Enter on an empty box moves focus to the item picker for manual selection.
                SlcMultiCombo_Item.Focus()
            End If
        End If
    End Sub

End Class
