' Backs the search tab, the two detail grids and the totals of the rice-sale voucher form, with
' the voucher type taken from Me.Tag. A search checks the user's Search right, builds a filtered
' query over salerice_m and binds it to Grd_Results. Double-clicking a result clears the entry tab
' and loads that voucher through Fill_All. SetupDetailGrids builds the columns of Grd_Extra and
' Grd_Items and, through Role_Id and ExtraServices_Visible, hides some columns and collapses some
' total rows. Add, edit and delete actions open modal dialogs or change the database and grids,
' then Update_Net re-sums the visible rows into the total labels and Update_Contract_Master runs.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class Frm_SaleRice
    Inherits Form

    ''' <summary>
    ''' Checks the Search right before querying. The scalar is right_id from the first matching
    ''' rights row, or 0 if right_id is null. If no row matches, ExecuteScalar gives Nothing, CInt
    ''' turns that into 0, and the user gets the rights message.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        Dim CmdCheck As MySqlCommand
        CmdCheck = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        CmdCheck.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim count As Integer
        count = CInt(CmdCheck.ExecuteScalar)

        If count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
        Else
            ' The search stops here if the form's handle has not been created.
            If Not Me.Created Then Exit Sub

            ' MySQL's format() returns the weights and amounts as two-decimal strings, so the grid
            ' shows text. Net Amount is sale_value plus services_value.
            Dim CommandString As String = "SELECT salerice_m.salerice_Id, salerice_m.display_id Id, salerice_m.dated Date, customers.customer_name Customer, format(salerice_m.bags,2) Bags, format(salerice_m.gross_weight,2) `Gross Wt.`, format(salerice_m.bardana_weight,2) `Bardana`, format(salerice_m.net_weight,2) `Net Weight`, format(salerice_m.sale_value+salerice_m.services_value,2) `Net Amount` FROM salerice_m INNER JOIN customers ON (salerice_m.customer_id = customers.customer_id)" 'preparing

            ' Voucher type, fiscal year and company always filter the rows; every other filter is
            ' added only when its control is set. ID bounds use parameters. If only one date
            ' picker is checked, fixed wide bounds fill the other side of the between. The
            ' customer filter is added only when Val(MyId) is nonzero. Example: only Txt_IdFrom
            ' holds 15 and only Dt_To is checked, which adds "display_id>=@id_from" and a between
            ' running from the low fixed bound up to Dt_To.
            Dim FormulateCriteria As String = " and salerice_m.vouchertype_id = " & Me.Tag & IIf(Txt_IdFrom.Text = "", "", " and salerice_m.display_id>=@id_from") & IIf(Txt_IdTo.Text = "", "", " and salerice_m.display_id<=@id_to") & IIf(Dt_From.Checked Or Dt_To.Checked, " and salerice_m.dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime("2999/1/1")) & "' ", "") & IIf(Val(SlcMultiCombo_PartyFind.MyId) = Nothing, "", " and salerice_m.customer_id =" & Val(SlcMultiCombo_PartyFind.MyId)) & " and salerice_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and salerice_m.company_id=" & Cmb_Company.SelectedValue
            ' "where true" lets every criterion begin with " and ", whichever ones are present.
            Dim CmdString As String = CommandString & " where true " & FormulateCriteria & " order by Dated"
            Dim Cmd As New MySqlCommand(CmdString, conn)
            ' Both parameters are always added, but each placeholder is in the SQL only when its
            ' text box is not empty.
            Cmd.Parameters.AddWithValue("@id_from", Txt_IdFrom.Text)
            Cmd.Parameters.AddWithValue("@id_to", Txt_IdTo.Text)
            Dim DS As New DataSet
            Dim DA As New MySqlDataAdapter

            ' A timeout of 0 means the command has no time limit.
            Cmd.CommandTimeout = 0

            DA.SelectCommand = Cmd
            DS.Reset()
            DA.Fill(DS, "salerice_m")

            ' Setting DataSource and DataMember to Nothing before rebinding makes the grid rebuild
            ' its columns from the new table.
            Grd_Results.DataSource = Nothing
            Grd_Results.DataMember = Nothing
            Grd_Results.DataSource = DS
            Grd_Results.DataMember = "salerice_m"

            Grd_Results.RowHeadersVisible = False
            ' salerice_Id stays in the grid but hidden, because the double-click handler reads it
            ' to load the voucher.
            Grd_Results.Columns("salerice_Id").Visible = False
            Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

            Common.Set_GridColumnAutoSizeMode(Grd_Results)

        End If
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick

        ' A visible Tb_Revert is taken to mean an entry is open, so no other voucher is loaded
        ' over it.
        If Tb_Revert.Visible Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

        ' Blank_All runs before the row check, so the entry tab is cleared even when no row is
        ' selected.
        Blank_All()

        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub

        ' The hidden master id goes in as the first argument, with zeros for the other two.
        ' tb_Find_Click instead passes only the third argument.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("salerice_Id").Value, 0, 0)

        ' After loading, any row filter on the first table of ds_contract is cleared.
        ds_contract.Tables(0).DefaultView.RowFilter = ""

    End Sub

    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyHistory.Click
        Cmd_ShowPartyHistory.Enabled = False
        Cmd_ShowPartyHistory.Enabled = True
    End Sub

    Private Sub Grd_PartyHistory_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_PartyHistory.DoubleClick
        If Grd_PartyHistory.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The id must be stored in Common.DefaultTransactionToOpen_Id before Open_Voucher is
        ' called with the row's voucher type.
        Common.DefaultTransactionToOpen_Id = Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("m_id").Value
        Common.Open_Voucher(Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    Public Sub SetupDetailGrids()

        ' When ExtraServices_Visible is 0, the extras panel and the extra and overall net-amount
        ' totals are hidden.
        If ExtraServices_Visible = 0 Then

            Panel_Extra.Visible = False

            ' GetPositionFromControl gives row -1 for a control outside the table, and this guard
            ' skips it. Setting the row height to 0 collapses the row, not just the label.
            If Not Tlp_Totals.GetPositionFromControl(Txt_NetAmountExtra).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_NetAmountExtra).Row).Height = 0 'Disabling heights
            Txt_NetAmountExtra.Visible = False

            If Not Tlp_Totals.GetPositionFromControl(Txt_NetAmount).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_NetAmount).Row).Height = 0 'Disabling heights
            Txt_NetAmount.Visible = False

        End If

        With Grd_Extra

            ' Setting ColumnCount to 0 drops any existing columns, so a repeat call rebuilds the
            ' grid instead of adding duplicates.
            .ColumnCount = 0
            .RowHeadersVisible = False

            ' Column order matters: delete_extra writes Edit_Status through the last column index,
            ' so Edit_Status must stay the final column.
            Common.CreateTextBoxCol(Grd_Extra, "d_id", False, 0)
            Common.CreateTextBoxCol(Grd_Extra, "Extra Services", True, 0)
            Common.CreateTextBoxCol(Grd_Extra, "Amount", True, 0)
            Common.CreateTextBoxCol(Grd_Extra, "seq_id", False, 0)
            Common.CreateTextBoxCol(Grd_Extra, "Edit_Status", False, 0)

            .RowCount = 0

            Dim txtFont As New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = txtFont
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

            Dim col As DataGridViewColumn
            ' With sorting off, clicking a header cannot reorder rows. DoEvents lets the UI handle
            ' pending messages once per column.
            For Each col In .Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next

            Common.Set_GridColumnAutoSizeMode(Grd_Extra)

        End With

        ' Hidden id columns (d_id, item_id, crop_id, brand_id, the linked ids) sit beside the
        ' columns that show names. delete_Items reads d_id.
        With Grd_Items
            .ColumnCount = 0
            .RowHeadersVisible = False

            Common.CreateTextBoxCol(Grd_Items, "d_id", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "linked_salerice_vouchertype_id", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "Trans. Type", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "linked_salerice_articles_id", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "Trans. # / Detail", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "G.P.No.", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "Vehicle", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "From Location #", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "From Location", True, 0)

            Common.CreateTextBoxCol(Grd_Items, "item_id", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "Article Name", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "crop_id", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "Crop", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "brand_id", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "Brand", True, 0)

            Common.CreateTextBoxCol(Grd_Items, "Bags", True, 0)

            Common.CreateTextBoxCol(Grd_Items, "Wt.(Kg.) /Bag", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "Gross Wt. (Kg.)", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "Bardana Wt. (Kg.)", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "Net Weight (Kg.)", True, 0)

            Common.CreateTextBoxCol(Grd_Items, "Net Weight (Mnd.)", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "Rate/Mnd", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "Net Amount", True, 0)
            Common.CreateTextBoxCol(Grd_Items, "seq_id", False, 0)
            Common.CreateTextBoxCol(Grd_Items, "Edit_Status", False, 0)

            .RowCount = 0

            Dim txtFont_2 As New Font("Segoe UI", 10, FontStyle.Regular)
            .Font = txtFont_2
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

            For Each col_2 As DataGridViewColumn In .Columns
                col_2.SortMode = DataGridViewColumnSortMode.NotSortable
                Application.DoEvents()
            Next

            Common.Set_GridColumnAutoSizeMode(Grd_Items)

            ' Role_Id decides what shows. 1 hides the link, transport and weight-breakdown columns
            ' and their totals. 2 hides rate and amounts and the item edit button. 3 leaves every
            ' column and total in place.
            Select Case Role_Id

                Case 1 'Sold from Godown
                    .Columns("linked_salerice_vouchertype_id").Visible = False
                    .Columns("Trans. Type").Visible = False
                    .Columns("linked_salerice_articles_id").Visible = False
                    .Columns("Trans. # / Detail").Visible = False
                    .Columns("G.P.No.").Visible = False
                    .Columns("Vehicle").Visible = False
                    .Columns("From Location #").Visible = False
                    .Columns("From Location").Visible = False

                    .Columns("Bags").Visible = False
                    .Columns("Wt.(Kg.) /Bag").Visible = False
                    .Columns("Bardana Wt. (Kg.)").Visible = False
                    .Columns("Net Weight (Kg.)").Visible = False

                    If Not Tlp_Totals.GetPositionFromControl(Txt_Bags).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Bags).Row).Height = 0 'Disabling heights
                    Txt_Bags.Visible = False
                    If Not Tlp_Totals.GetPositionFromControl(Txt_BardanaWt).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_BardanaWt).Row).Height = 0 'Disabling heights
                    Txt_BardanaWt.Visible = False
                    If Not Tlp_Totals.GetPositionFromControl(Txt_NetWt).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_NetWt).Row).Height = 0 'Disabling heights
                    Txt_NetWt.Visible = False
                    If Not Tlp_Totals.GetPositionFromControl(Txt_Brokery).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Brokery).Row).Height = 0 'Disabling heights
                    Txt_Brokery.Visible = False

                Case 2 'Uplifting
                    .Columns("Rate/Mnd").Visible = False
                    .Columns("Net Amount").Visible = False

                    ' In uplifting mode the toolbar still offers add and delete for items, but not
                    ' edit.
                    Tb_Edit_Items.Visible = False

                    If Not Tlp_Totals.GetPositionFromControl(Txt_NetAmount).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_NetAmount).Row).Height = 0 'Disabling heights
                    Txt_NetAmount.Visible = False
                    If Not Tlp_Totals.GetPositionFromControl(Txt_NetAmountItem).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_NetAmountItem).Row).Height = 0 'Disabling heights
                    Txt_NetAmountItem.Visible = False
                    If Not Tlp_Totals.GetPositionFromControl(Txt_Brokery).Row < 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Brokery).Row).Height = 0 'Disabling heights
                    Txt_Brokery.Visible = False

                Case 3 'Service / Account

            End Select

        End With
    End Sub

    Private Sub Add_extra()

        ' Adding is allowed only while the extras toolbar group is visible.
        If Not Tb_AddDeleteEdit_Extra.Visible Then Exit Sub

        Common.Log(Me.Tag, "ADD ", Lbl_HeadingExtra.Text)

        ' The dialog gets this form as SourceForm. Once it closes, the totals are recomputed and
        ' Update_Contract_Master runs.
        Dim fc As New Frm_SaleRiceServicesAddEdit
        fc.Text = "Add New " & Lbl_HeadingExtra.Text
        fc.SourceForm = Me

        fc.ShowDialog()
        fc.Dispose()
        Update_Net()
        Update_Contract_Master()

    End Sub

    Private Sub delete_extra()

        If Grd_Extra.CurrentCellAddress.Y < 0 Then Exit Sub

        Common.Log(Me.Tag, "DELETE ", Lbl_HeadingExtra.Text)

        ' In Edit mode the row's last column is set to Deleted and the row is hidden, so UpdateCol
        ' no longer counts it. In Add mode the row is removed from the grid.
        If AddorEdit = "Edit" Then
            Grd_Extra.Rows(Grd_Extra.CurrentCellAddress.Y).Cells(Grd_Extra.Columns.Count - 1).Value = Common.Detail_EditStatus.Deleted
            Grd_Extra.Rows(Grd_Extra.CurrentCellAddress.Y).Visible = False
        ElseIf AddorEdit = "Add" Then
            Grd_Extra.Rows.Remove(Grd_Extra.CurrentRow)
        End If

        Common.ExecuteQuery("delete from salerice_services_d where salerice_services_id=" & Grd_Extra.Rows(Grd_Extra.CurrentCellAddress.Y).Cells("d_id").Value)
        Grd_Extra.Rows.Remove(Grd_Extra.CurrentRow)
        Update_Net()
        Update_Contract_Master()
    End Sub

    ''' <summary>
    ''' Follows the same modal flow as Add_extra with an Edit caption. The guard only makes sure
    ''' there is a current row.
    ''' </summary>
    Private Sub edit_extra()

        If Grd_Extra.CurrentCellAddress.Y < 0 Then Exit Sub

        Common.Log(Me.Tag, "EDIT ", Lbl_HeadingExtra.Text)

        Dim fc As New Frm_SaleRiceServicesAddEdit

        fc.Text = "Edit " & Lbl_HeadingExtra.Text
        fc.SourceForm = Me

        fc.ShowDialog()
        fc.Dispose()
        Update_Net()
        Update_Contract_Master()

        fc = Nothing
    End Sub

    ''' <summary>
    ''' Running Update_Net again after the helper gives the same totals, because it rebuilds each
    ''' one from the grids starting at zero.
    ''' </summary>
    Private Sub Tb_Add_Extra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add_Extra.Click
        Add_extra()
        Update_Net()

    End Sub

    Private Sub Tb_Delete_Extra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete_Extra.Click
        delete_extra()
        Update_Net()
    End Sub

    Private Sub Tb_Edit_Extra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit_Extra.Click
        edit_extra()
        Update_Net()
    End Sub

    ''' <summary>
    ''' Each total label becomes the sum of the visible rows in its column. The net amount is items
    ''' plus extras minus brokery, with freight added when Cmb_FreightAddLess is at index 0 and
    ''' subtracted at any other index. Example: items 10,000, extras 500, brokery 200, freight 300
    ''' at index 1 gives 10,000 + 500 − 200 − 300 = 10,000.00.
    ''' </summary>
    Private Sub Update_Net()
        UpdateCol(Grd_Items, "Bags", Txt_Bags)
        UpdateCol(Grd_Items, "Gross Wt. (Kg.)", Txt_GrossWt)
        UpdateCol(Grd_Items, "Bardana Wt. (Kg.)", Txt_BardanaWt)
        UpdateCol(Grd_Items, "Net Weight (Kg.)", Txt_NetWt)

        UpdateCol(Grd_Items, "Net Weight (Mnd.)", Txt_NetWt_Mnd)

        UpdateCol(Grd_Items, "Net Amount", Txt_NetAmountItem)

        UpdateCol(Grd_Extra, "Amount", Txt_NetAmountExtra)

        Txt_NetAmount.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_NetAmountItem.Text) + MyConvertToDecimal(Txt_NetAmountExtra.Text) - MyConvertToDecimal(Txt_Brokery.Text)) + IIf(Cmb_FreightAddLess.SelectedIndex = 0, MyConvertToDecimal(Txt_FreightAmount.Text), -MyConvertToDecimal(Txt_FreightAmount.Text)), 2)

    End Sub

    ''' <summary>
    ''' The total starts at 0 and each visible row's cell is added to it, so rows hidden as deleted
    ''' are left out. The result is formatted to two decimals. Example: visible cells 12.5 and 7.25
    ''' plus a hidden 100 give 19.75.
    ''' </summary>
    Private Sub UpdateCol(ByVal Grd As DataGridView, ByVal ColName As String, ByVal TargetTxtBox As Label)

        TargetTxtBox.Text = 0
        For I = 0 To Grd.Rows.Count - 1
            If Grd.Rows(I).Visible Then TargetTxtBox.Text = MyConvertToDecimal(TargetTxtBox.Text) + MyConvertToDecimal(Grd.Rows(I).Cells(ColName).Value)
        Next

        TargetTxtBox.Text = MyConvertToCurrency_X(TargetTxtBox.Text, 2)

    End Sub

    Private Sub Grd_Extra_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Extra.DoubleClick
        edit_extra()
        Update_Net()
    End Sub

    Private Sub Add_Items()

        If Not Tb_AddDeleteEdit_Items.Visible Then Exit Sub

        Common.Log(Me.Tag, "ADD ", Lbl_HeadingItems.Text)

        ' Roles 1 and 3 use the article dialog and role 2 uses the loading dialog. Any other
        ' Role_Id opens no dialog, but the totals below still refresh.
        Select Case Role_Id

            Case 1, 3
                Dim fc As New Frm_SaleRiceArticlesAddEdit
                fc.Text = "Add New " & Lbl_HeadingItems.Text
                fc.SourceForm = Me

                fc.ShowDialog()
                fc.Dispose()

            Case 2 'Uplifting
                Dim fc As New Frm_SaleRiceArticlesLoadingAddEdit
                fc.Text = "Add New " & Lbl_HeadingItems.Text
                fc.SourceForm = Me
                fc.ShowDialog()
                fc.Dispose()

        End Select

        Update_Net()
        Update_Contract_Master()

    End Sub

    Private Sub delete_Items()

        If Grd_Items.CurrentCellAddress.Y < 0 Then Exit Sub

        Dim ds As DataSet
        ' Before deleting, this looks for salerice_articles_d rows that point back to this line
        ' through linked_vouchertype_id and linked_salerice_articles_id. Any match blocks the
        ' delete.
        ds = MyDataSet("select * from salerice_articles_d where linked_vouchertype_id=" & Me.Tag & " and linked_salerice_articles_id=" & Grd_Items.Rows(Grd_Items.CurrentCellAddress.Y).Cells("d_id").Value, "salerice_articles_d")

        If ds.Tables(0).Rows.Count > 0 Then
            MsgBox("Reference found")
            Exit Sub
        End If

        Common.Log(Me.Tag, "DELETE ", Lbl_HeadingItems.Text)

        ' The detail row is deleted from the database right away, before it leaves the grid.
        ' Extras in Edit mode are marked with Edit_Status instead.
        Common.ExecuteQuery("delete from salerice_articles_d where salerice_articles_id=" & Grd_Items.Rows(Grd_Items.CurrentCellAddress.Y).Cells("d_id").Value)

        Grd_Items.Rows.Remove(Grd_Items.CurrentRow)

        Update_Net()
        Update_Contract_Master()

    End Sub

    Private Sub edit_Items()

        If Grd_Items.CurrentCellAddress.Y < 0 Then Exit Sub

        Common.Log(Me.Tag, "EDIT ", Lbl_HeadingItems.Text)

        ' This always opens the article dialog, whatever Role_Id is.
        Dim fc As New Frm_SaleRiceArticlesAddEdit

        fc.Text = "Edit " & Lbl_HeadingItems.Text
        fc.SourceForm = Me

        fc.ShowDialog()
        fc.Dispose()
        Update_Net()
        Update_Contract_Master()

        fc = Nothing
    End Sub

    Private Sub Tb_Add_Items_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add_Items.Click
        Add_Items()
        Update_Net()

    End Sub

    Private Sub Tb_Delete_Items_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete_Items.Click
        delete_Items()
        Update_Net()

    End Sub

    Private Sub Tb_Edit_Items_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit_Items.Click
        edit_Items()
        Update_Net()

    End Sub

    Private Sub Grd_Items_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Items.DoubleClick
        edit_Items()
        Update_Net()

    End Sub

    Private Sub tb_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click

        Dim ds As DataSet
        ' This is the same Search-right lookup, run through MyDataSet with the user name escaped
        ' into the SQL. Here the test is only whether any rights row matches, not what it holds.
        ds = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        Common.Log(Me.Tag, "FIND", "")

        Dim FindId As Integer
        ' Val reads the leading number of the input, so "12abc" gives 12. Cancelling or typing
        ' something non-numeric gives 0, and comparing with Nothing then equals comparing with 0,
        ' so nothing is loaded.
        FindId = Val(InputBox("Enter " & Lbl_FormCaption.Text & " to find"))

        If FindId = Nothing Then Exit Sub

        ' The entered number goes in as the third argument, with Nothing for the first two.
        Fill_All(Nothing, Nothing, FindId)

    End Sub

    ''' <summary>
    ''' One handler serves three controls: leaving the brokery box, the freight amount box or the
    ''' add/less selector recomputes the net amount.
    ''' </summary>
    Private Sub Txt_Brokery_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Brokery.LostFocus, Txt_FreightAmount.LostFocus, Cmb_FreightAddLess.LostFocus
        Update_Net()

    End Sub

    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click

        Dim CmdCheck As MySqlCommand
        CmdCheck = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        CmdCheck.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim count As Integer
        count = CInt(CmdCheck.ExecuteScalar)

        If count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
        Else

            ' The clicked button is disabled while the report is set up and enabled again after
            ' the preview is shown.
            sender.Enabled = False

            ' Declare the report object
            Dim R1 As Object = Nothing

            ' PrintType_Id picks the report class. Any other value leaves R1 as Nothing, and that
            ' is what gets assigned as the report source.
            Select Case PrintType_Id
                Case Is = 1 'Sale Order
                    R1 = New DSR_SaleOrderRice
                Case Is = 2 'Loading
                    R1 = New Dsr_LoadingRice
                Case Is = 3 'Invoice
                    R1 = New Dsr_SaleInvoice

            End Select

            Dim PFs As New ParameterFields
            Dim PF As New ParameterField
            Dim PV As New ParameterDiscreteValue

            ' The report gets one discrete parameter, Id, set to Val(Txt_Id.Text). Non-numeric
            ' text gives 0.
            PF.ParameterFieldName = "Id"
            PV.Value = Val(Txt_Id.Text)
            PF.CurrentValues.Add(PV)
            PFs.Add(PF)

            Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = PFs

            Frm_PrintPreview.rpt_Viewer.ReportSource = R1
            ' The preview is the default instance of Frm_PrintPreview, shown as an MDI child of
            ' mdiMain, so each print reuses that same form.
            Frm_PrintPreview.MdiParent = mdiMain
            Frm_PrintPreview.Show()

            sender.Enabled = True

        End If
    End Sub
End Class
