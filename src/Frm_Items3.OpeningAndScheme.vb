' Handles the item form's opening balance, scheme and chart-of-accounts tabs, and saves the item's
' colors and unit scan codes straight to MySQL through the shared conn. Opening balance rows are
' written at once: the child dialog saves them, then stock and financial postings are updated by
' id. Scheme rows stay in Grd_Scheme with a status cell until a later save. Txt_ItemId, the form's
' AddorEdit mode and the FinancialEntries and StockEntries flags steer most branches.
Imports MySql.Data.MySqlClient
Imports iGreen.library
Imports iGreen
Imports MySql.Data
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

#Region "Opening Balance"

    ''' <summary>
    ''' Replaces the item's color links. On Edit every existing row is deleted first, so a color
    ''' that is now unchecked disappears. Then one row is inserted per checked top-level node, using
    ''' the node's Name as color_id. Child nodes are not visited.
    ''' </summary>
    Private Sub Save_ItemsColors(ByVal AddorEdit As String)

        If AddorEdit = "Edit" Then
            Dim cmd As Object = New MySqlCommand("delete from items_colors where item_id=" & Common.MyConvertToDecimal(Txt_ItemId.Text), conn)
            cmd.ExecuteNonQuery()
        End If

        For Nodeno As Integer = 0 To Tvw_Colors.Nodes.Count - 1

            If Tvw_Colors.Nodes(Nodeno).Checked Then

                Dim handle(,) As Object
                ' Bounds of 2 give a 3x3 array. Row 0 holds column names and row 1 holds values;
                ' only columns 0 and 1 are filled, matching the 0 To 1 loops.
                handle = New Object(2, 2) {}


                handle(0, 0) = "item_id"
                handle(1, 0) = Txt_ItemId.Text

                handle(0, 1) = "color_id"
                handle(1, 1) = Tvw_Colors.Nodes(Nodeno).Name

                Dim strColumn As Object = ""
                Dim strValue As Object = ""
                For j As Integer = 0 To 1
                    ' The IIf skips the comma before the first entry, giving "item_id,color_id"
                    ' and "@item_id,@color_id".
                    strColumn = strColumn & IIf(strColumn = "", "", ",") & handle(0, j)
                    strValue = strValue & IIf(strValue = "", "", ",") & "@" & handle(0, j)
                Next
                Dim cmd As Object = New MySqlCommand("insert into items_colors (" & strColumn & ") values (" & strValue & ")", conn)
                For j As Integer = 0 To 1
                    ' Each parameter name matches a placeholder built above, so values are bound
                    ' rather than spliced into the SQL.
                    cmd.Parameters.AddWithValue("@" & handle(0, j), handle(1, j))
                Next
                cmd.ExecuteNonQuery()

            End If

        Next

    End Sub
    Private Sub Save_ItemsUnitScancodes(ByVal AddorEdit As String)
        Dim nDetails As Integer
        Dim handle(,) As Object
        Dim strColumn As Object
        Dim strValue As Object
        Dim j As Integer

        If AddorEdit = "Edit" Then
            ' Scan codes are found through items_unit by item_id, so codes of every unit of this
            ' item are removed before reinsertion.
            Dim cmd As Object = New MySqlCommand("delete from items_unit_scancodes where itemunit_id in (select itemunit_id from items_unit where item_id=" & Common.MyConvertToDecimal(Txt_ItemId.Text) & ")", conn)
            cmd.ExecuteNonQuery()
        End If

        ' A 3x4 array, of which columns 0 to 2 are used.
        handle = New Object(2, 3) {}

        ' A code still in its cell is taken; a row left empty is not saved.
        Grd_ItemScanCodes.EndEdit()
        For nDetails = 0 To Grd_ItemScanCodes.RowCount - 1
            ' Appending "" turns Nothing or DBNull into an empty string before Trim.
            If Trim(Grd_ItemScanCodes.Rows(nDetails).Cells("Scan Code").Value & "") = "" Then Continue For

            ' A fresh id is fetched for each saved row, after the previous row's insert has run,
            ' and written back into the grid cell.
            Grd_ItemScanCodes.Rows(nDetails).Cells("itemunitscancode_id").Value = NextAvailableID("items_unit_scancodes", "itemunitscancode_id", "")

            handle(0, 0) = "itemunitscancode_id"
            handle(1, 0) = Grd_ItemScanCodes.Rows(nDetails).Cells("itemunitscancode_id").Value

            handle(0, 1) = "itemunit_id"
            ' itemunit_id comes from the row's own cell and must already be set.
            handle(1, 1) = Grd_ItemScanCodes.Rows(nDetails).Cells("itemunit_id").Value

            handle(0, 2) = "scancode"
            handle(1, 2) = Grd_ItemScanCodes.Rows(nDetails).Cells("Scan Code").Value & ""

            strColumn = ""
            strValue = ""
            For j = 0 To 2
                strColumn = strColumn & IIf(strColumn = "", "", ",") & handle(0, j)
                strValue = strValue & IIf(strValue = "", "", ",") & "@" & handle(0, j)
            Next
            Dim cmd As Object = New MySqlCommand("insert into items_unit_scancodes (" & strColumn & ") values (" & strValue & ")", conn)
            For j = 0 To 2
                cmd.Parameters.AddWithValue("@" & handle(0, j), handle(1, j))
            Next
            cmd.ExecuteNonQuery()
        Next
    End Sub

    Private Sub Tb_AddItemsd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_AddItemsOpeningD.Click
        Add_Itemsd()
    End Sub
    Private Sub Add_Itemsd()
        ' The keyboard and double-click handlers call this directly, so hiding the button also
        ' disables those shortcuts.
        If Tb_AddItemsOpeningD.Visible = False Then Exit Sub
        Log(Me.Tag, "ADD OPEN BAL", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

        Dim Frm_Child As New Frm_ItemsAddEdit3
        Frm_Child.Text = "Add New " & Me.Text & " Opening Balance"
        Frm_Child.SourceForm = Me

        Frm_Child.ShowDialog()
        Frm_Child.Dispose()

        Dim e As Windows.Forms.TreeViewEventArgs = Nothing
        ' Calls the tree handler directly with empty event args to refresh the form after the
        ' dialog closes.
        Tvw_COA_AfterSelect(Frm_Child, e)
        ' Opening balances post financials as entry type 2 and stock as type 1, the same types
        ' delete_Itemsd removes.
        If FinancialEntries = 1 Then update_financials(2, Frm_Child.ItemsOpening_Id)
        If StockEntries = 1 Then update_StockEntries(1, Frm_Child.ItemsOpening_Id)

    End Sub

    ''' <summary>
    ''' Disposes every control on Tab_OpeningBalance whose name contains "Frm_Child". Tab is only
    ''' passed on to the recursive call.
    ''' </summary>
    Private Sub dispose_Frm_Child(ByVal Tab As TabPage)
        For Each ctl As Control In Tab_OpeningBalance.Controls

            ' check what kind of control you have got
            If InStr(ctl.Name, "Frm_Child") > 0 Then
                ctl.Dispose()
                ' Disposing removes the control from the collection being enumerated, so the scan
                ' restarts from the top. It stops when no name matches.
                dispose_Frm_Child(Tab)
                Exit Sub
            End If
        Next

    End Sub

    Private Sub Tb_EditItemsd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_EditItemsOpeningD.Click
        edit_Itemsd()
    End Sub

    Private Sub edit_Itemsd()
        ' Y is -1 when the grid has no current cell.
        If Grd_ItemsOpening.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditItemsOpeningD.Visible = False Then Exit Sub
        Log(Me.Tag, "EDIT OPEN BAL", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

        Dim Frm_Child As New Frm_ItemsAddEdit3

        Frm_Child.Text = "Edit " & Me.Text & " Opening Balance"
        Frm_Child.SourceForm = Me

        Frm_Child.ShowDialog()
        Frm_Child.Dispose()

        Dim e As Windows.Forms.TreeViewEventArgs = Nothing
        Tvw_COA_AfterSelect(Frm_Child, e)
        If FinancialEntries = 1 Then update_financials(2, Frm_Child.ItemsOpening_Id)
        If StockEntries = 1 Then update_StockEntries(1, Frm_Child.ItemsOpening_Id)

    End Sub

    Private Sub Tb_DeleteItemsd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DeleteItemsOpeningD.Click
        delete_Itemsd()
    End Sub
    ''' <summary>
    ''' Removes the linked stock and financial postings first, then the items_opening row, then the
    ''' grid row. All are keyed by the id in cell 0.
    ''' </summary>
    Private Sub delete_Itemsd()
        If Grd_ItemsOpening.CurrentCellAddress.Y < 0 Then Exit Sub

        If Tb_DeleteItemsOpeningD.Visible = False Then Exit Sub
        Log(Me.Tag, "DELETE OPEN BAL", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        If StockEntries = 1 Then ExecuteQuery("delete from " & StocksTable_Name & " where entrytype_id=1 and m_Id=" & Grd_ItemsOpening.Rows(Grd_ItemsOpening.CurrentCellAddress.Y).Cells(0).Value)
        ' floor matches any entry type from 2 up to below 3, so 2 and 2.5 both go.
        If FinancialEntries = 1 Then ExecuteQuery("delete from " & FinancialsTable_Name & " where floor(entrytype_id)=2 and m_Id=" & Grd_ItemsOpening.Rows(Grd_ItemsOpening.CurrentCellAddress.Y).Cells(0).Value)

        Dim cmd = New MySqlCommand("delete from items_opening where itemsopening_id=@itemsopening_id", conn)
        cmd.Parameters.AddWithValue("@itemsopening_id", Grd_ItemsOpening.Rows(Grd_ItemsOpening.CurrentCellAddress.Y).Cells(0).Value)
        cmd.ExecuteNonQuery()
        Grd_ItemsOpening.Rows.Remove(Grd_ItemsOpening.CurrentRow)

    End Sub
    Private Sub Grd_Items_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grd_ItemsOpening.KeyUp
        ' Subtract and Delete both delete at once with no confirmation.
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_Itemsd()
            Case Keys.Add
                Add_Itemsd()
            Case Keys.Delete
                delete_Itemsd()
            Case Keys.F2
                edit_Itemsd()
        End Select
    End Sub

    Private Sub Grd_Items_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_ItemsOpening.DoubleClick
        edit_Itemsd()
    End Sub

#End Region

#Region "Scheme"

    Private Sub Tb_AddSchemeD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_AddSchemeD.Click
        Add_SchemeD()
    End Sub

    ''' <summary>
    ''' Unlike Add_Itemsd, nothing is refreshed or posted after the dialog closes.
    ''' </summary>
    Private Sub Add_SchemeD()
        If Tb_AddSchemeD.Visible = False Then Exit Sub
        Log(Me.Tag, "ADD RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

        Dim Frm_Child As New Frm_ItemsSchemeAddEdit
        Frm_Child.Text = "Add New " & Me.Text & " Scheme"
        Frm_Child.SourceForm = Me


        Frm_Child.ShowDialog()

        Frm_Child.Dispose()

    End Sub

    Private Sub Tb_DeleteSchemeD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DeleteSchemeD.Click
        delete_SchemeD()
    End Sub

    Private Sub delete_SchemeD()
        If Grd_Scheme.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_DeleteSchemeD.Visible = False Then Exit Sub
        Log(Me.Tag, "DELETE RECEIPE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

        ' In Edit mode the row is kept, hidden and flagged Deleted in its last column. In Add mode
        ' it was never stored, so it is just removed. Any other mode does nothing.
        If AddorEdit = "Edit" Then
            Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(Grd_Scheme.Columns.Count - 1).Value = Detail_EditStatus.Deleted
            Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Visible = False
        ElseIf AddorEdit = "Add" Then
            Grd_Scheme.Rows.Remove(Grd_Scheme.CurrentRow)
        End If

    End Sub

    Private Sub Tb_EditSchemeD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_EditSchemeD.Click
        edit_Schemed()
    End Sub

    ''' <summary>
    ''' Copies the current row into the dialog by fixed cell index: 0 id, 1 qty, 2 unit, 10 and 11
    ''' item, 12 and 13 free quantity and unit, 21 to 26 the remaining fields. Reordering grid
    ''' columns breaks this mapping.
    ''' </summary>
    Private Sub edit_Schemed()
        If Grd_Scheme.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditSchemeD.Visible = False Then Exit Sub

        Dim Frm_Child As New Frm_ItemsSchemeAddEdit
        With Frm_Child
            .Text = "Edit " & Me.Text & " Scheme"
            .Lbl_ItemId.Text = Txt_ItemId.Text
            .Txt_ItemsSchemeId.Text = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(0).Value
            .Txt_Qty.Text = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(1).Value

            ' The unit list is loaded before ShowComboText so the stored unit is among the items.
            FillComboBox(.Cmb_Units, "units", "units.unit_id", "units.unit_name", "", "")
            ShowComboText(.Cmb_Units, Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(2).Value)

            .SlcMultiCombo_Item.MyId = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(10).Value
            .SlcMultiCombo_Item.MyText = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(11).Value
            .Txt_FocQty.Text = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(12).Value

            FillComboBox(.Cmb_FocUnits, "units", "units.unit_id", "units.unit_name", "", "")
            ShowComboText(.Cmb_FocUnits, Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(13).Value)


            .Cmb_AddQtyDeductVal.Text = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(21).Value
            .Txt_TradeOffer.Text = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(22).Value
            ' Value is a Date, so these cells must hold dates.
            .Dt_From.Value = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(23).Value
            .Dt_To.Value = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(24).Value
            .Txt_Remarks.Text = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(25).Value
            .Txt_Seq.Text = Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(26).Value

            .SourceForm = Me
            .ShowDialog()
            ' In Add mode nothing is in the database yet, so an edited row stays an insert. This
            ' runs however the dialog was closed.
            If AddorEdit = "Add" Then Grd_Scheme.Rows(Grd_Scheme.CurrentCellAddress.Y).Cells(27).Value = Detail_EditStatus.Inserted
            .Dispose()
        End With
    End Sub

    Private Sub Grd_Scheme_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Scheme.DoubleClick
        edit_Schemed()
    End Sub

    Private Sub Grd_Scheme_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grd_Scheme.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_SchemeD()
            Case Keys.Add
                Add_SchemeD()
            Case Keys.Delete
                delete_SchemeD()
            Case Keys.F2
                edit_Schemed()
        End Select
    End Sub

#End Region

#Region "Chart of Accounts"
    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_Coa.Dropdown
        ' Exits while either combo lacks a numeric selection, such as before its list is bound.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd = New MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE vouchertype_id=" & Coa_VouchertypeId & " and (coa.ispostable = 1) AND (coa.fiscalyear_id= " & Cmb_FiscalYear.SelectedValue & ") AND (coa.companies_id = " & Cmb_Companies.SelectedValue & ") and (coa.coa_name like @coa_name)", conn)
        ' Quotes are stripped and the text is wrapped in wildcards, so typing cash searches for
        ' %cash%.
        cmd.Parameters.AddWithValue("@coa_name", "%" & Replace(SlcMultiCombo_Coa.MyText, "'", "") & "%")
        Dim dt = New DataTable()
        Dim da = New MySqlDataAdapter()
        da.SelectCommand = cmd
        da.Fill(dt)


        SlcMultiCombo_Coa.Table = dt
        SlcMultiCombo_Coa.DisplayMember = "Id"
        SlcMultiCombo_Coa.ColumnsToDisplay = New String() {"Id", "Name"}


    End Sub

#End Region

End Class
