' Loads the journal vouchers of the form's voucher type (the id in Me.Tag) for one fiscal year and
' company into ds_JV, then shows one of them: its header fields, its lines in Grd_JV and the
' settlements of those lines in Grd_Settlement. Fill_Master checks the user's Search right, runs
' the master query and hands over to Fill_All. Fill_All picks the row by voucher id or by
' position, builds both grids and ends with Update_Net to total the debits and credits.
' SetRecordStatus switches toolbars and fields between browsing ("lock") and editing ("unlock").
' All of them share ds_JV and the per-type settings that Setup_VoucherType loads.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_JV
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A VOucher_Id of -1 loads every voucher of the type; any other value restricts ds_JV to that
    ''' one voucher. A FiscalYear_id or Company_id of 0 means the value is taken from the combo.
    ''' rowPosition is only passed on to Fill_All. For example, Fill_Master(-1, -1, 0, 0) reloads
    ''' the full list, and Fill_All(-1, -1) then blanks the display because the position is
    ''' negative, which is why callers follow it with their own Fill_All.
    ''' </summary>
    Public Sub Fill_Master(ByVal VOucher_Id As Long, ByVal rowPosition As Long, ByVal FiscalYear_id As Integer, ByVal Company_id As Integer)

        ' Looks up the user's 'Search' right for this voucher type. When no rights row matches,
        ' ExecuteScalar returns Nothing, and assigning that to an Integer gives 0, so a missing
        ' row and a right_id of 0 are both treated as no access.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim Checkingrights As Integer = cmd.ExecuteScalar
        ' Returning here leaves ds_JV and the grids as they were, so the previously shown voucher
        ' stays on screen.
        If Checkingrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Both combo values are concatenated into the SQL below, so a missing or non-numeric
        ' selection, for example while the combos are still being filled, stops the load here.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If


        ' Example: Fill_Master(-1, -1, 0, 0) with fiscal year 3 and company 1 selected and
        ' MasterRecord_Sorting 0 adds " and vouchers_m.fiscalyear_id=3 and
        ' vouchers_m.companies_id=1 order by  vouchers_m.dated". The ORDER BY fixes what a row
        ' position means, so the move buttons step through vouchers by date, or by display_id when
        ' MasterRecord_Sorting is non-zero.
        sqlCmd_JV = New MySqlCommand("SELECT vouchers_m.* FROM vouchers_m  WHERE  (vouchers_m.vouchertype_id = (" & Me.Tag & ")) " & _
                                    IIf(VOucher_Id = -1, "", " and vouchers_m.voucher_id=" & VOucher_Id) & _
                                     IIf(FiscalYear_id = 0, " and vouchers_m.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue, " and vouchers_m.fiscalyear_id=" & FiscalYear_id) & _
                                     IIf(Company_id = 0, " and vouchers_m.companies_id=" & Me.Cmb_Company.SelectedValue, " and vouchers_m.companies_id=" & Company_id) & " order by " & _
                                      IIf(MasterRecord_Sorting = 0, " vouchers_m.dated", " vouchers_m.display_id"), conn)

        da_JV.SelectCommand = sqlCmd_JV
        ' Reset drops the previous tables, so the Fill below creates a fresh vouchers_m table at
        ' Tables(0). Without it, the new rows would be merged with the old ones and vouchers from
        ' an earlier selection would stay in the list.
        ds_JV.Reset()
        da_JV.Fill(ds_JV, "vouchers_m")

        ' Blank_All runs here before every Fill_All; Fill_All calls it again itself when it finds
        ' nothing to show.
        Blank_All()


        Fill_All(VOucher_Id, rowPosition)


    End Sub

    ''' <summary>
    ''' Shows one row of ds_JV. A positive VoucherM_Id selects the row by id and ignores
    ''' RowPosition; otherwise RowPosition is the row index. The parameter RowPosition shadows the
    ''' form-level RowPosition used by the move buttons, so locating a voucher by id here does not
    ''' move the navigation position; save_JV updates it separately afterwards.
    ''' </summary>
    Private Sub Fill_All(ByVal VoucherM_Id As Long, ByVal RowPosition As Integer)
        ' An empty master list, such as a fiscal year with no vouchers of this type, clears the
        ' form and stops.
        If ds_JV.Tables(0).Rows.Count = 0 Then
            Blank_All()
            Exit Sub
        End If
        ' Searches from the last row backwards for the matching voucher_id. Example: with ids 5, 9
        ' and 12 in rows 0–2 and VoucherM_Id 9, the loop checks row 2 and then stops at row 1.
        If VoucherM_Id > 0 Then
            RowPosition = ds_JV.Tables(0).Rows.Count - 1
            While RowPosition >= 0
                If ds_JV.Tables(0).Rows(RowPosition).Item("voucher_id") = VoucherM_Id Then
                    Exit While
                End If
                RowPosition = RowPosition - 1
            End While

        Else
            ' Without an id, any position outside 0 to Count-1 blanks the form. For example, with
            ' 3 rows, positions -1 and 3 both end here.
            If RowPosition < 0 Then
                Blank_All()
                Exit Sub
            ElseIf RowPosition > ds_JV.Tables(0).Rows.Count - 1 Then
                Blank_All()
                Exit Sub
            End If
        End If
        ' The navigation toolbar stays hidden while the grids are rebuilt. The loops below call
        ' Application.DoEvents, which processes pending clicks, and the toolbar only returns after
        ' Update_Net has run.
        Tb_Navigation.Visible = False

        ' The owner and posted flag of the shown voucher are kept in form-level fields.
        RecordOwner_UserId = ds_JV.Tables(0).Rows(RowPosition).Item("Owner_Id")
        IsPosted = ds_JV.Tables(0).Rows(RowPosition).Item("posted")

        ' The combos are moved to the voucher's own fiscal year and company, so they match the
        ' record even when it was located by id.
        ShowComboText(Cmb_FiscalYear, CLng(ds_JV.Tables(0).Rows(RowPosition).Item("fiscalyear_id")))
        ShowComboText(Cmb_Company, CLng(ds_JV.Tables(0).Rows(RowPosition).Item("companies_id")))
        Txt_VoucherId.Text = ds_JV.Tables(0).Rows(RowPosition).Item("voucher_Id").ToString
        Lbl_DisplayId.Text = ds_JV.Tables(0).Rows(RowPosition).Item("display_Id")
        Txt_Description.Text = ds_JV.Tables(0).Rows(RowPosition).Item("description").ToString
        Dt_Voucher.Value = ds_JV.Tables(0).Rows(RowPosition).Item("dated")
        Me.Txt_VoucherPrefix.Text = ds_JV.Tables(0).Rows(RowPosition).Item("vno_prefix")
        ' The voucher number is shown as three parts: prefix, month of the voucher date, and
        ' suffix. The month is derived from "dated" rather than read from a column, the same way
        ' Dt_Voucher_ValueChanged builds it for a new voucher.
        Me.Txt_VoucherMonth.Text = Month(ds_JV.Tables(0).Rows(RowPosition).Item("dated"))
        Me.Txt_VoucherSuffix.Text = ds_JV.Tables(0).Rows(RowPosition).Item("vno_suffix")
        Log(Me.Tag, "FILL RECORD", Me.Txt_VoucherPrefix.Text & "-" & Me.Txt_VoucherMonth.Text & "-" & Me.Txt_VoucherSuffix.Text)


        ' Both grids are emptied first. Grd_Settlement collects the settlements of all lines of
        ' this voucher in one list.
        Grd_JV.RowCount = 0
        Grd_Settlement.RowCount = 0
        ' LetterHead_id is always 0. The letterhead name is looked up through the customer linked
        ' to the line's account only when LetterHead_visible is non-zero; otherwise it is a
        ' literal 0. Rep, currency and tag names all come from customer_type, and the currency
        ' join is an inner join, so a line whose currency_id has no customer_type row is not
        ' returned. A positive Common.Tag_Id shows only lines with that tag. Lines come back in
        ' seq_id order, which save_JV writes as the grid row index.
        Dim Cmd_Detail As New MySqlCommand("SELECT vouchers_d.*, " & _
                                           " 0 as LetterHead_id, " & _
                                            IIf(LetterHead_visible = 0, " 0 as letterhead_name, ", " ifnull((select letterheads.LetterHead_name from letterheads where letterhead_id=(select letterhead_id from customers where customers.customer_coaid=coa.coa_id limit 1 ) ),'') as letterhead_name, ") & _
                                                IIf(audituser_enabled = 0, " coa.coa_name,", " coa.coa_name_audit,") & _
                                                " coa.ref, rep.customertype_name as rep_name, customer_type.customertype_name as currency_name, ifnull(tag.customertype_name,'') as tag_name " & _
                                                    " FROM vouchers_d" & _
                                                    " INNER JOIN coa ON vouchers_d.coa_id = coa.coa_id" & _
                                                    " inner join customer_type on vouchers_d.currency_id = customer_type.customertype_id" & _
                                                    " left outer join customer_type rep on vouchers_d.rep_id = rep.customertype_id" & _
                                                     " left outer join customer_type tag on vouchers_d.tag_id = tag.customertype_id " & _
                                                    " WHERE" & IIf(Common.Tag_Id > 0, " vouchers_d.tag_id=" & Common.Tag_Id, " true ") & " and (vouchers_d.voucher_id = " & ds_JV.Tables(0).Rows(RowPosition).Item("voucher_id") & ") ORDER BY vouchers_d.seq_id, vouchers_d.voucher_id2", conn)

        ' The lines go into a local DataSet and adapter, so ds_JV, which the move buttons index,
        ' is left untouched.
        Dim ds_JV_Detail As New DataSet
        Dim da_JV_Detail As New MySqlDataAdapter
        da_JV_Detail.SelectCommand = Cmd_Detail
        da_JV_Detail.Fill(ds_JV_Detail, "vouchers_d")
        Dim I As Integer
        With Grd_JV
            For I = 0 To ds_JV_Detail.Tables(0).Rows.Count - 1
                Dim Row As New DataGridViewRow()
                Row.CreateCells(Grd_JV)
                ' Cells are addressed by column name, so each name must match a column created in
                ' Setup_VoucherType. The rep column is named by the Rep_caption setting and is
                ' looked up the same way.
                Row.Cells(.Columns("LetterHead_Id").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("LetterHead_id")
                Row.Cells(.Columns("Head").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("LetterHead_Name")
                Row.Cells(.Columns("L/F").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("ref")
                Row.Cells(.Columns("Account #").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("coa_id")
                ' A value of 0 takes coa_name and 1 takes coa_name_audit, matching the column the
                ' query selected.
                If audituser_enabled = 0 Then
                    Row.Cells(.Columns("Account Name").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("coa_name")
                ElseIf audituser_enabled = 1 Then
                    Row.Cells(.Columns("Account Name").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("coa_name_audit")
                End If
                Row.Cells(.Columns("tag_Id").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("tag_id")
                Row.Cells(.Columns("Tag").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("tag_name")
                Row.Cells(.Columns("Rep_Id").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("rep_id")
                Row.Cells(.Columns(Rep_caption).Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("rep_name")
                ' The narration follows the same audituser_enabled switch. save_JV writes the
                ' edited text to both narration and narration_audit.
                If audituser_enabled = 0 Then
                    Row.Cells(.Columns("Narration").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("narration")
                ElseIf audituser_enabled = 1 Then
                    Row.Cells(.Columns("Narration").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("narration_audit")
                End If
                ' This column is filled from narration_urdu; its visibility comes from
                ' Urdu_Visible in Setup_VoucherType.
                Row.Cells(.Columns("بیانیہ").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("narration_urdu")
                Row.Cells(.Columns("Curr_Id").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("currency_id")
                Row.Cells(.Columns("Currency").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("currency_name")
                ' One signed amount is split into two columns. A positive amount goes to Debit; a
                ' negative one goes to Credit as its absolute value; the other side shows 0.
                ' Example: an amount of -250 gives Debit 0 and Credit 250, and save_JV reverses
                ' this with Debit − Credit. Decimals sets the number of decimal places.
                Row.Cells(.Columns("Debit").Index).Value = MyConvertToCurrency_X(CDec(IIf(ds_JV_Detail.Tables(0).Rows(I).Item("amount") > 0, ds_JV_Detail.Tables(0).Rows(I).Item("amount"), 0)), Decimals)
                Row.Cells(.Columns("Credit").Index).Value = MyConvertToCurrency_X(CDec(IIf(ds_JV_Detail.Tables(0).Rows(I).Item("amount") < 0, Math.Abs(ds_JV_Detail.Tables(0).Rows(I).Item("amount")), 0)), Decimals)
                ' Id2 carries vouchers_d.voucher_id2, the key that save_JV and Tb_Delete_Click use
                ' for each line.
                Row.Cells(.Columns("Id2").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("voucher_id2")
                Row.Cells(.Columns("Seq_Id").Index).Value = ds_JV_Detail.Tables(0).Rows(I).Item("seq_id")
                ' Loaded rows start as Original. save_JV only rewrites seq_id for them unless
                ' editing has marked them Edited or Deleted.
                Row.Cells(.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
                Grd_JV.Rows.Add(Row)


                '=================== lOADING Settlement Details 
                Dim ds_Settlement_Detail_1 As DataSet = Common.MyDataSet("select vouchers_d_settlement.vouchersettlement_id, vouchers_d_settlement.voucherd_id, " & _
                                                                         " vouchers_d_settlement.Against_VoucherTypeId, " & _
                                                                         " vouchertype.vouchertype_name as Against_VoucherTypeName, vouchers_d_settlement.Against_mId, " & _
                                                                         " Concat( 'Inv: ',saletax_m.Display_Id,' Dt: ',saletax_m.dated ) as 'Against_Detail', " & _
                                                                         " vouchers_d_settlement.currency_id, " & _
                                                                         " customer_type.customertype_name as currency_name, vouchers_d_settlement.amount, " & _
                                                                         " vouchers_d_settlement.seq_id from vouchers_d_settlement inner join customer_type on vouchers_d_settlement.currency_id= customer_type.customertype_id inner join vouchertype on vouchers_d_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id inner join saletax_m on vouchers_d_settlement.Against_mId= saletax_m.saletaxm_id INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)  where vouchers_d_settlement.voucherd_id=" & ds_JV_Detail.Tables(0).Rows(I).Item("voucher_id2"), "vouchers_d_settlement")
                ' Settlements of this line made against sale-tax invoices: Against_mId is joined
                ' to saletax_m.saletaxm_id, and the link text reads "Inv: <display id> Dt:
                ' <date>". All joins are inner joins, so a settlement whose invoice, customer,
                ' currency or voucher type row has no match is not listed.
                If ds_Settlement_Detail_1.Tables(0).Rows.Count > 0 Then
                    For K As Integer = 0 To ds_Settlement_Detail_1.Tables(0).Rows.Count - 1
                        ' Values are added by position and must follow the column order created
                        ' for Grd_Settlement in Setup_VoucherType, with vouchersettlement_id
                        ' landing in the last column, m_id. Reordering those columns would shift
                        ' every value.
                        Grd_Settlement.Rows.Add(ds_Settlement_Detail_1.Tables(0).Rows(K).Item("Against_VoucherTypeId"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("Against_VoucherTypeName"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("Against_mId"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("Against_Detail"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("currency_id"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("currency_name"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("amount"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("seq_id"), ds_Settlement_Detail_1.Tables(0).Rows(K).Item("voucherd_id"), Common.Detail_EditStatus.Original, ds_Settlement_Detail_1.Tables(0).Rows(K).Item("vouchersettlement_id"))
                        ' DoEvents runs every fifth settlement (K = 0, 5, 10 …) to keep the window
                        ' responsive on long lists.
                        If K Mod 5 = 0 Then
                            Application.DoEvents()
                        End If
                    Next
                End If

                ' Settlements of this line made against lines of other vouchers: Against_mId is
                ' matched to vouchers_d.voucher_id2 of a vouchers_m whose type equals
                ' Against_VoucherTypeId, and the link text reads "Trans: <display id> Dt: <date>".
                ' Rows from both queries go into the same grid.
                Dim ds_Settlement_Detail_2 As DataSet = Common.MyDataSet("select vouchers_d_settlement.vouchersettlement_id, vouchers_d_settlement.voucherd_id, " & _
                                                                         " vouchers_d_settlement.Against_VoucherTypeId, " & _
                                                                         " vouchertype.vouchertype_name as Against_VoucherTypeName, vouchers_d_settlement.Against_mId, " & _
                                                                         " Concat( 'Trans: ',vouchers_m.Display_Id,' Dt: ',vouchers_m.dated ) as 'Against_Detail', " & _
                                                                         " vouchers_d_settlement.currency_id, " & _
                                                                         " customer_type.customertype_name as currency_name, vouchers_d_settlement.amount, " & _
                                                                         " vouchers_d_settlement.seq_id FROM (((vouchers_d_settlement " & _
                                                                         " INNER JOIN vouchers_m " & _
                                                                         " ON (vouchers_d_settlement.Against_VoucherTypeId=vouchers_m.vouchertype_id)) INNER JOIN vouchers_d ON     (vouchers_d.voucher_id = vouchers_m.voucher_id) AND (vouchers_d_settlement.Against_mId=vouchers_d.voucher_id2)) INNER JOIN customer_type " & _
                                                                         " ON (vouchers_d_settlement.currency_id = customer_type.customertype_id)) INNER JOIN vouchertype ON (vouchers_d_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id)where vouchers_d_settlement.voucherd_id=" & ds_JV_Detail.Tables(0).Rows(I).Item("voucher_id2"), "vouchers_d_settlement")
                If ds_Settlement_Detail_2.Tables(0).Rows.Count > 0 Then
                    For K As Integer = 0 To ds_Settlement_Detail_2.Tables(0).Rows.Count - 1
                        Grd_Settlement.Rows.Add(ds_Settlement_Detail_2.Tables(0).Rows(K).Item("Against_VoucherTypeId"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("Against_VoucherTypeName"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("Against_mId"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("Against_Detail"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("currency_id"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("currency_name"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("amount"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("seq_id"), ds_Settlement_Detail_2.Tables(0).Rows(K).Item("voucherd_id"), Common.Detail_EditStatus.Original, ds_Settlement_Detail_2.Tables(0).Rows(K).Item("vouchersettlement_id"))

                    Next
                End If


            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        Dim j As Integer


        ' Every column is sized to its contents and centred after the rows exist, so the widths
        ' fit the loaded data.
        For j = 0 To Grd_JV.ColumnCount - 1
            Grd_JV.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_JV.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next j
        Dim o As DataGridViewColumn
        ' Sorting is switched off because row order is the line order. save_JV stores each row's
        ' index as seq_id, so sorting by a header would renumber the lines on the next save.
        For Each o In Grd_JV.Columns
            o.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Totals are recomputed from the freshly loaded rows before the toolbar is shown again.
        Update_Net()
        Tb_Navigation.Visible = True

    End Sub
    ''' <summary>
    ''' Sums Debit and Credit over visible rows only, so lines that delete_JVd hid as Deleted no
    ''' longer count. Example: rows 100/0 and 0/60 give Debit 100, Credit 60 and Difference 40,
    ''' which shows "Voucher not balanced" when single entries are not allowed. save_JV calls this
    ''' too and relies on Txt_Difference and Txt_DebitTotal for its checks.
    ''' </summary>
    Private Sub Update_Net()

        ' The two textboxes double as running totals, so they are reset before the loop, and the
        ' sum is parsed back from their text on each row.
        Txt_DebitTotal.Text = 0
        Txt_CreditTotal.Text = 0
        Dim i As Integer
        With Grd_JV
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Visible = True Then
                    Txt_DebitTotal.Text = MyConvertToDecimal(Txt_DebitTotal.Text) + MyConvertToDecimal(.Rows(i).Cells("Debit").Value)
                    Txt_CreditTotal.Text = MyConvertToDecimal(Txt_CreditTotal.Text) + MyConvertToDecimal(.Rows(i).Cells("Credit").Value)
                End If
                ' DoEvents runs every fifth row to keep the form responsive on long vouchers.
                If i Mod 5 = 0 Then
                    Application.DoEvents()
                End If
            Next
        End With
        ' The difference is taken from the raw sums before the two totals are reformatted with
        ' Decimals places.
        Txt_Difference.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_DebitTotal.Text) - MyConvertToDecimal(Txt_CreditTotal.Text), Decimals)
        Txt_DebitTotal.Text = MyConvertToCurrency_X(CDec(Txt_DebitTotal.Text), Decimals)
        Txt_CreditTotal.Text = MyConvertToCurrency_X(CDec(Txt_CreditTotal.Text), Decimals)

        ' When SingleEntryAllowedinJV_Action is non-zero, an unbalanced voucher is accepted and
        ' the warning is never shown. save_JV applies the same rule when deciding whether to
        ' refuse a save.
        If SingleEntryAllowedinJV_Action = 0 Then
            If MyConvertToDecimal(Txt_Difference.Text) <> 0 Then
                Lbl_StatusFooter.Visible = True
                Lbl_StatusFooter.Text = "Voucher not balanced"
            Else
                Lbl_StatusFooter.Visible = False
                Lbl_StatusFooter.Text = ""
            End If
        Else
            Lbl_StatusFooter.Visible = False
            Lbl_StatusFooter.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' "lock" is the browsing state and "unlock" the editing state. Any other string changes no
    ''' buttons; it only resets the colours and locks the total boxes at the end.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                ' Fiscal year and company can be changed while browsing unless the form is bound
                ' to a fixed one.
                If FiscalYear_Bounded = 0 Then
                    Cmb_FiscalYear.Enabled = True
                End If
                If Company_Bounded = 0 Then
                    Cmb_Company.Enabled = True
                End If
                Txt_VoucherId.Enabled = False

                Tb_Add.Visible = True
                Tb_Delete.Visible = True

                ' With SaveDirect_Enabled non-zero there is no separate edit step. Edit stays
                ' hidden, and the line buttons, date and description remain usable while browsing,
                ' which Grd_JV_CellBeginEdit also allows.
                If SaveDirect_Enabled = 0 Then
                    Tb_Edit.Visible = True
                Else
                    Tb_Edit.Visible = False
                End If
                Tb_find.Visible = True
                Tb_Print.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                If SaveDirect_Enabled = 0 Then
                    Tb_AddJVd.Visible = False
                    Tb_EditJvd.Visible = False
                    Tb_DeleteJVd.Visible = False

                    Dt_Voucher.Enabled = False
                    Txt_Description.Enabled = False
                Else
                    Tb_AddJVd.Visible = True
                    Tb_EditJvd.Visible = True
                    Tb_DeleteJVd.Visible = True

                    Dt_Voucher.Enabled = True
                    Txt_Description.Enabled = True
                End If


                ' Settlement buttons are offered only while browsing; "unlock" hides them.
                Tb_AddSettlementd.Visible = True
                Tb_EditSettlementd.Visible = True
                Tb_DeleteSettlementd.Visible = True
                Move_First.Visible = True
                Move_Previous.Visible = True
                Tb_Refresh.Visible = True
                Move_Next.Visible = True
                Move_Last.Visible = True
            ' Fiscal year and company are locked during editing, so the open voucher cannot be
            ' moved to another year or company.
            Case "unlock"
                Cmb_FiscalYear.Enabled = False
                Cmb_Company.Enabled = False
                Txt_VoucherId.Enabled = False

                Dt_Voucher.Enabled = True
                Txt_Description.Enabled = True

                ' In the normal mode the main toolbar is reduced to Save and Revert.
                ' Frm_JV_FormClosing and Grd_Results_DoubleClick treat a visible Tb_Revert as "a
                ' voucher is open"; with SaveDirect_Enabled non-zero it stays hidden.
                If SaveDirect_Enabled = 0 Then
                    Tb_Add.Visible = False
                    Tb_Delete.Visible = False
                    Tb_Edit.Visible = False
                    Tb_find.Visible = False
                    Tb_Print.Visible = False
                    Tb_Revert.Visible = True
                    Tb_Save.Visible = True
                End If
                Tb_AddJVd.Visible = True
                Tb_EditJvd.Visible = True
                Tb_DeleteJVd.Visible = True


                Tb_AddSettlementd.Visible = False
                Tb_EditSettlementd.Visible = False
                Tb_DeleteSettlementd.Visible = False
                ' Navigation is hidden during editing, so Fill_All cannot replace the grid while
                ' unsaved lines are in it.
                If SaveDirect_Enabled = 0 Then
                    Move_First.Visible = False
                    Move_Previous.Visible = False
                    Tb_Refresh.Visible = False
                    Move_Next.Visible = False
                    Move_Last.Visible = False
                End If
        End Select
        Txt_VoucherId.BackColor = Color.White
        Txt_VoucherId.ForeColor = Color.Black

        Dt_Voucher.BackColor = Color.White
        Dt_Voucher.ForeColor = Color.Black

        Txt_Description.BackColor = Color.White
        Txt_Description.ForeColor = Color.Black
        ' The three total boxes are locked in both states; only Update_Net writes them.
        LockTextbox(Txt_CreditTotal)
        LockTextbox(Txt_DebitTotal)
        LockTextbox(Txt_Difference)
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_JV()
    End Sub

End Class
