' Runs bulk actions on the ticked rows of Grd_Results, fills lookup pickers, pushes a rate or WHT
' percent into every visible line of Grd_SaleTax, and dumps Excel sheets to debug output.
' Knock-off and change-tag each use a panel that disables the grid and action strip while it is
' open. Their OK handlers check user rights, write to saletax_m through ExecuteQuery, and then
' call the matching Cancel handler, which hides the panel and enables the controls again. Dropdown
' handlers reload their data from MySQL for the selected company and fiscal year, and do nothing
' until both selected values are numeric.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "KnockOff Multiple Invoices"
    Private Sub SlcMultiCombo_KnockOff_Dropdown() Handles SlcMultiCombo_KnockOff.Dropdown
        ' "Or" evaluates both sides, and either non-numeric value skips the reload, so the picker
        ' keeps its previous table.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' cashadj_booktype_id is pasted into the IN list unchanged, so the query needs it to hold
        ' a comma-separated list of ids.
        Dim str_cont_acs As String = cashadj_booktype_id
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT books.coa_id Id, books.Books_Name Name" _
                            & " FROM books WHERE books.booktype_id in (" & str_cont_acs & ") and (companies_id = " & Cmb_Company.SelectedValue & ") AND (fiscalYear_id= " & Cmb_FiscalYear.SelectedValue _
                            & ") and (books.Books_Name like CONCAT('%', @search, '%'))" _
                            , conn)
        ' The typed text is passed as a parameter, with single quotes stripped first, so "a'b"
        ' searches for "ab".
        cmd.Parameters.AddWithValue("@search", Replace(SlcMultiCombo_KnockOff.MyText, "'", ""))

        Dim dt As New DataTable
        Dim xrcd_adp As New MySql.Data.MySqlClient.MySqlDataAdapter
        xrcd_adp.SelectCommand = cmd
        xrcd_adp.Fill(dt)

        ' Id is the displayed member, and Tb_KnockOffOk_Click stores the picker's MyId as
        ' CashCoa_Id.
        SlcMultiCombo_KnockOff.Table = dt
        SlcMultiCombo_KnockOff.DisplayMember = "Id"
        SlcMultiCombo_KnockOff.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    Private Sub Tb_KnockOffOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_KnockOffOk.Click
        ' The query returns one row per "Edit Item" right for this module (Me.Tag) and user, and
        ' any row valued 0 aborts. When no row exists, the loop never runs and the knock-off goes
        ' ahead.
        Dim ds_right_prev As DataSet = MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id WHERE rights_detail.module_id= " & Me.Tag & " AND rights_detail.user_id = " & CurrentUser_Id & " AND accesstype_name='Edit Item'", "rights_detail")
        For g As Integer = 0 To ds_right_prev.Tables(0).Rows.Count - 1
            If ds_right_prev.Tables(0).Rows(g).Item(0) = 0 Then
                MsgBox("Don't have enough rights")
                Exit Sub
            End If
        Next
        ' While Chk_CompactSearch is unchecked the handler leaves silently, with no "Done" message
        ' and the panel still open.
        If Chk_CompactSearch.CheckState = CheckState.Unchecked Then Exit Sub
        Dim Varl As Integer
        Varl = MsgBox("Do you want to knock-off all selected invoices ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        ' 6 is the Yes result. Any other answer skips the loop, but "Done" is still shown and the
        ' panel is closed.
        If Varl = 6 Then
            For i As Integer = 0 To Grd_Results.RowCount - 1
                Dim cell As Point = Grd_Results.CurrentCellAddress
                ' With only Case Else, the body runs for every row whatever the current cell is.
                Select Case cell.X
                    Case Else
                        ' A row is knocked off only when it is ticked and its cash-adjusted cell
                        ' converts to 0. A ticked row above 0 is only reported, and a negative
                        ' value matches neither branch.
                        If CBool(Grd_Results.Rows(i).Cells("Selected").Value) And MyConvertToDecimal(Grd_Results.Rows(i).Cells(CashAdj_caption).Value) = 0 Then
                            ' TotalAfterSpecialDiscount is preferred over GrandTotal, and both
                            ' branches also need RateColumnVisible and CashAdj_Visible. If neither
                            ' branch applies, no update runs, but the financial block below still
                            ' executes.
                            If TotalAfterSpecialDiscount_visible = 1 And RateColumnVisible = 1 And CashAdj_Visible = 1 Then
                                ' TotalAfterPaid is zeroed, and the total is negated when
                                ' QtyPositve is 0, so a total of 1250 is stored as cash_adjusted
                                ' -1250.
                                ExecuteQuery("update saletax_m set TotalAfterPaid=0,CashCoa_Id=" & SlcMultiCombo_KnockOff.MyId & ",cash_dated='" & MySqlDateTime(Dt_KnockOff.Value) & "', cash_adjusted=" & IIf(QtyPositve = 0, -MyConvertToDecimal(Grd_Results.Rows(i).Cells(TotalAfterSpecialDiscount_Caption).Value), MyConvertToDecimal(Grd_Results.Rows(i).Cells(TotalAfterSpecialDiscount_Caption).Value)) & " where saletaxm_id=" & Grd_Results.Rows(i).Cells("saletaxm_id").Value)
                            ElseIf GrandTotal_visible = 1 And RateColumnVisible = 1 And CashAdj_Visible = 1 Then
                                ExecuteQuery("update saletax_m set TotalAfterPaid=0,CashCoa_Id=" & SlcMultiCombo_KnockOff.MyId & ",cash_dated='" & MySqlDateTime(Dt_KnockOff.Value) & "', cash_adjusted=" & IIf(QtyPositve = 0, -MyConvertToDecimal(Grd_Results.Rows(i).Cells(GrandTotal_Caption).Value), MyConvertToDecimal(Grd_Results.Rows(i).Cells(GrandTotal_Caption).Value)) & " where saletaxm_id=" & Grd_Results.Rows(i).Cells("saletaxm_id").Value)
                            End If
                            ' Entries for this invoice whose EntryType_id floors to 4 (4, 4.5 and
                            ' so on) are deleted before update_financials is called with type 4
                            ' and the invoice id.
                            If FinancialEntries = 1 Then
                                ExecuteQuery("DELETE FROM " & FinancialsTable_Name & "  WHERE (m_id = " & Grd_Results.Rows(i).Cells("saletaxm_id").Value & ") AND floor(EntryType_id)=4")
                                update_financials(4, MyConvertToDecimal(Grd_Results.Rows(i).Cells("saletaxm_id").Value))
                            End If
                            ' Toggling Selected unticks the processed row, so clicking OK again
                            ' skips it.
                            Grd_Results.Rows(i).Cells("Selected").Value = Not Grd_Results.Rows(i).Cells("Selected").Value
                        ElseIf CBool(Grd_Results.Rows(i).Cells("Selected").Value) And MyConvertToDecimal(Grd_Results.Rows(i).Cells(CashAdj_caption).Value) > 0 Then
                            MsgBox("Trans Id : " & Grd_Results.Rows(i).Cells("Trans Id").Value & vbCrLf & "Dated : " & Grd_Results.Rows(i).Cells("Date").Value & vbCrLf & Ref_Caption & " : " & Grd_Results.Rows(i).Cells(Ref_Caption).Value & vbCrLf & "Party : " & Grd_Results.Rows(i).Cells("Party").Value & vbCrLf & "Already knocked-off")
                        End If
                End Select
                ' Both status texts are reparsed and reformatted to Decimals places after each
                ' row, and CDec throws if a text is not numeric. DoEvents keeps the form
                ' repainting during long loops.
                Tb_StatusSelected.Text = MyConvertToCurrency_X(CDec(Tb_StatusSelected.Text), Decimals)
                Tb_StatusUnSelected.Text = MyConvertToCurrency_X(CDec(Tb_StatusUnSelected.Text), Decimals)
                Application.DoEvents()
            Next
        End If

        MessageBox.Show("Done", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Reusing the cancel handler hides the panel and enables the list, grid and action strip
        ' again.
        Tb_KnockOffCancel_Click(sender, e)
    End Sub
    Private Sub Tb_KnockOffCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_KnockOffCancel.Click
        ' The Visible guard makes a second call do nothing.
        If Panel_KnockOff.Visible Then
            Panel_KnockOff.Visible = False
            Flp_List.Enabled = True
            Grd_Results.Enabled = True
            tb_ResultActions.Enabled = True
        End If
    End Sub
#End Region

#Region "ChangeTag of Multiple Invoices"
    ''' <summary>
    ''' The panel sits just above the action strip and is shifted right by the widths of whichever
    ''' select buttons are visible. For example, two visible buttons of 80 pixels each give Left =
    ''' 160.
    ''' </summary>
    Private Sub Tb_ActionChangeTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionChangeTag.Click
        If Panel_ChangeTag.Visible Then Exit Sub
        Lbl_ChangeTag.Text = "Select new Tag"
        Grd_Results.Enabled = False
        Panel_ChangeTag.Parent = Tab_List
        Panel_ChangeTag.Top = tb_ResultActions.Top - Panel_ChangeTag.Height
        Panel_ChangeTag.Left = IIf(Not Tb_ActionSelectAll.Visible, 0, Tb_ActionSelectAll.Width) + IIf(Not Tb_ActionSelectNone.Visible, 0, Tb_ActionSelectNone.Width)
        Panel_ChangeTag.Visible = True
        Panel_ChangeTag.BringToFront()
        ' With the selection cleared, Tb_ChangeTagOK_Click exits early until a tag is picked.
        Cmb_ChangeTag.SelectedIndex = -1
        tb_ResultActions.Enabled = False
    End Sub
    Private Sub Cmb_ChangeTag_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ChangeTag.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' Only postable tags of the current company, fiscal year and Tag_VouchertypeId are loaded
        ' into the combo that raised the event.
        FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & Tag_VouchertypeId, "")

    End Sub
    Private Sub Tb_ChangeTagCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeTagCancel.Click
        If Panel_ChangeTag.Visible Then
            Panel_ChangeTag.Visible = False
            Grd_Results.Enabled = True
            tb_ResultActions.Enabled = True
        End If
    End Sub
    Private Sub Tb_ChangeTagOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeTagOK.Click
        Dim Varl As Integer
        ' This check reads the "Edit" access in rights for the voucher type in Me.Tag and the user
        ' typed on the login form, unlike the knock-off check.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs" _
                                                            & " FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
                                                            & " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" _
                                                            & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no right row matches, ExecuteScalar returns Nothing, which converts to 0 and is
        ' treated as missing rights.
        Dim result As Integer = cmd.ExecuteScalar
        If result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Without a chosen tag the method leaves before the cancel call, so the panel stays open.
        If Cmb_ChangeTag.SelectedIndex = -1 Then Exit Sub

        Varl = MsgBox("Do you want to change Tag to [" & Cmb_ChangeTag.Text & "] ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        Dim SelectedIds As String = ""
        Dim bsel As Boolean
        If Varl = 6 Then
            For i As Integer = 0 To Grd_Results.RowCount - 1
                bsel = CBool(Grd_Results.Rows(i).Cells("Selected").Value)
                ' Ticked ids are joined with commas, so ids 12 and 15 give "12,15".
                If bsel Then SelectedIds = IIf(Len(SelectedIds) = 0, Grd_Results.Rows(i).Cells("saletaxm_id").Value, SelectedIds & "," & Grd_Results.Rows(i).Cells("saletaxm_id").Value)
            Next
            ' A selected value of 0 or an empty id list skips the update, but the success message
            ' is still shown.
            If Cmb_ChangeTag.SelectedValue <> 0 And Len(SelectedIds) > 0 Then
                ExecuteQuery("update saletax_m set tag_id=" & Cmb_ChangeTag.SelectedValue & " where saletaxm_id in (" & SelectedIds & ")")
            End If
            MessageBox.Show("Changed successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The panel closes whichever answer was given.
        Tb_ChangeTagCancel_Click(sender, e)
    End Sub
#End Region

#Region "Search Tags"
    ''' <summary>
    ''' This is the same tag lookup as Cmb_ChangeTag, but as a searchable Id/Name picker filtered by
    ''' the typed name.
    ''' </summary>
    Private Sub SlcMultiCombo_TagFind_Dropdown() Handles SlcMultiCombo_TagFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name'" _
                       & " FROM customer_type" _
                       & " WHERE vouchertype_id=" & Tag_VouchertypeId & " and (customer_type.ispostable = 1) AND (fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (company_id = " & Cmb_Company.SelectedValue _
                       & ") and (customertype_name like CONCAT('%', @search, '%'))" _
                       , conn)
        cmd.Parameters.AddWithValue("@search", Replace(SlcMultiCombo_TagFind.MyText, "'", ""))

        Dim dt As New DataTable
        Dim xrcd_adp As New MySql.Data.MySqlClient.MySqlDataAdapter
        xrcd_adp.SelectCommand = cmd
        xrcd_adp.Fill(dt)

        SlcMultiCombo_TagFind.Table = dt
        SlcMultiCombo_TagFind.DisplayMember = "Id"
        SlcMultiCombo_TagFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub
#End Region
    Private Sub Lbl_PartyName2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_PartyName2.DoubleClick
        ' Shows the id held in Tlp_PartyName2.Tag.
        MsgBox("customer2_saletaxmId=" & Tlp_PartyName2.Tag)
    End Sub
    ''' <summary>
    ''' Calc_Amount works on the current row, so each visible row is made current through its item
    ''' name cell before the call. The original current cell is restored afterwards.
    ''' </summary>
    Private Sub Txt_M_Rate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_M_Rate.LostFocus
        Me.Cursor = Cursors.WaitCursor
        Dim r As Integer
        Dim cnt_row As Integer = Grd_SaleTax.CurrentCellAddress.Y
        r = Grd_SaleTax.CurrentCellAddress.X
        For i As Integer = 0 To Grd_SaleTax.Rows.Count - 1
            If Grd_SaleTax.Rows(i).Visible Then
                Grd_SaleTax.Rows(i).Cells(DiscPrice_Caption).Value = Txt_M_Rate.Text
                Grd_SaleTax.Rows(i).Selected = True
                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(i).Cells("Item / Product Name")
                Calc_Amount() 'Calculate Amount of This Row
            End If
        Next
        ' CurrentCellAddress is (-1,-1) when no cell was current, and in that case nothing is
        ' restored.
        If cnt_row >= 0 And r >= 0 Then
            Grd_SaleTax.Rows(cnt_row).Selected = True
            Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(cnt_row).Cells(r)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Txt_m_WHTpercent_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_m_WHTpercent.LostFocus
        ' Empty text and exactly "0.00" are skipped, but "0" is still applied to every visible
        ' row.
        If sender.text = "" Or sender.text = "0.00" Then Exit Sub
        If Grd_SaleTax.Rows.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim cnt_col As Integer
        Dim cnt_row As Integer
        cnt_row = Grd_SaleTax.CurrentCellAddress.Y
        cnt_col = Grd_SaleTax.CurrentCellAddress.X
        For i As Integer = 0 To Grd_SaleTax.Rows.Count - 1
            If Grd_SaleTax.Rows(i).Visible Then
                ' The target column is WHT1_Caption plus " %", so a caption of "WHT" gives the
                ' column "WHT %".
                Grd_SaleTax.Rows(i).Cells(WHT1_Caption & " %").Value = Txt_m_WHTpercent.Text
                Grd_SaleTax.Rows(i).Selected = True
                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(i).Cells("Item / Product Name")
                Calc_Amount() 'Calculate Amount of This Row
            End If
        Next
        If cnt_row >= 0 And cnt_col >= 0 Then
            Grd_SaleTax.Rows(cnt_row).Selected = True
            Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(cnt_row).Cells(cnt_col)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The rows are only printed to debug output, and nothing is loaded into the invoice. Opening
    ''' the file needs the ACE OLEDB 12.0 provider.
    ''' </summary>
    Private Sub Tb_ImportFromExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ImportFromExcel.Click
        Dim ofdImportExcel As New OpenFileDialog
        ofdImportExcel.Filter = "Excel Files|*.xls*"
        ofdImportExcel.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, so the method exits.
        If ofdImportExcel.FileName = "" Then Exit Sub
        ' HDR=YES takes the first row as column names, and IMEX=1 reads mixed-type columns as
        ' text.
        Dim strConn As String = "Provider=Microsoft.ACE.OLEDB.12.0; " _
                           & "Data Source='" & ofdImportExcel.FileName & "'; " _
                           & "Extended Properties='Excel 12.0 Xml;HDR=YES;IMEX=1';"

        ' Using closes the connection even when reading a sheet throws.
        Using objOledbConn As New OleDb.OleDbConnection(strConn)
        Dim objOledbAdapter As OleDb.OleDbDataAdapter
        Dim StrSQL As String
        Dim ds_sheet As DataSet
        objOledbConn.Open()

        Dim objTables As DataTable = objOledbConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)

        For Each rowTable As DataRow In objTables.Rows
            Dim TableName As String = rowTable("TABLE_NAME").ToString()
            ' Only sheet tables are read: names ending in "$", or "$'" when the name is quoted.
            ' Other tables, such as named ranges, are skipped.
            If Not TableName.EndsWith("$") And Not TableName.EndsWith("$'") Then Continue For
            StrSQL = "SELECT * FROM [" & TableName & "]"
            objOledbAdapter = New OleDb.OleDbDataAdapter(StrSQL, objOledbConn)

            ds_sheet = New DataSet()
            objOledbAdapter.Fill(ds_sheet)
            Dim sheet_result As String = ""

            For Each Table_row As DataRow In ds_sheet.Tables(0).Rows

                Dim FieldList As New List(Of String)

                If ds_sheet.Tables.Count > 0 Then
                    For Each column As DataColumn In ds_sheet.Tables(0).Columns
                        FieldList.Add(column.ColumnName)
                    Next
                End If
                For Each field As String In FieldList
                    ' A comma is added only between fields on the same line, so a row holding 1
                    ' and x becomes "1,x".
                    sheet_result &= IIf(sheet_result.Length = 0 OrElse sheet_result.EndsWith(vbCrLf), "", ",") & Table_row.Item(field).ToString
                Next
                sheet_result &= vbCrLf
            Next

            ' Each sheet is printed once, after all its rows have been gathered.
            Debug.Print(sheet_result)
        Next
        End Using
        Debug.Print("-- Finished --")
    End Sub
End Class
