' Handles the sale tax invoice form's item entry by IGP id, the representative change, tag
' printing, the journal view, vehicle lookup, holding an invoice and the floating keypad panel. An
' id typed in Txt_IgpId is looked up in saletax_d, run through the barcode path (AddbyBarcode),
' and its serial and attrib1 are then written into the current grid row. Putting an invoice on
' hold deletes the posted financial and stock rows of the invoice and of its linked BoM, BoM2,
' second-party and wastage records, and releasing it rebuilds them through update_financials and
' update_StockEntries. The hold state is carried by Tb_HoldTrans.BackColor, and the keypad panel's
' state is kept in QT2100_Keypad_HiddenShown and saved per voucher type, fiscal year and company.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting all on focus lets a new id replace the previous one without clearing the box
    ''' first.
    ''' </summary>
    Private Sub Txt_IgpId_GotFocus(sender As Object, e As System.EventArgs) Handles Txt_IgpId.GotFocus
        Txt_IgpId.SelectAll()
    End Sub
    Private Sub Txt_IgpId_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_IgpId.KeyPress
        ' Only Enter is acted on, since Keys.Enter equals the character code of a carriage return;
        ' setting Handled stops the keystroke from reaching the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            Dim Dr As Object = Nothing
            Dim IgpId As Long
            ' Text that does not parse as a Long, including an empty box, clears the item entry
            ' row instead of running a lookup.
            If Long.TryParse(Txt_IgpId.Text, IgpId) Then

                ' The box is hidden during the lookup and shown again afterwards, and focus then
                ' goes to the quantity box whether or not a row was found.
                Txt_IgpId.Visible = False
                AddbyIGPcode(IgpId)
                Txt_IgpId.Visible = True
                Tb_TxtItemsQtyC.Focus()

            Else
                Blank_TlpItemEntry()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds the detail row whose saletaxd_id equals IGP_ID. The item must belong to
    ''' Item_VoucherTypeId, and its master must be of a purchase voucher type in the selected fiscal
    ''' year and company. A found item is entered as if its display_id had been scanned as a
    ''' barcode, and then the serial and attrib1 of the detail row are written into the current grid
    ''' row.
    ''' </summary>
    Private Sub AddbyIGPcode(ByVal IGP_ID As Long)
        Dim ItemsDs As DataSet = MyDataSet("select * from saletax_d inner join items on saletax_d.item_id=items.item_id where items.vouchertype_id in (" & Item_VoucherTypeId & ") and saletaxd_id=" & IGP_ID & " and saletaxm_id in (select saletaxm_id from saletax_m where vouchertype_id in (" & PurchaseVoucherType_Id & ") and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & ")", "saletax_d")
        If ItemsDs.Tables(0).Rows.Count > 0 Then
            ' Only the first returned row is used.
            SlcMultiCombo_ItemAddbyBarcode.MyId = ItemsDs.Tables(0).Rows(0)("item_id")
            ' display_id is read in a second query so that AddbyBarcode can take it from
            ' Tb_TxtItemsBarcode. If no items row comes back, the barcode box keeps its earlier
            ' text.
            Dim displayid As DataSet = MyDataSet("select display_id from items where item_id=" & ItemsDs.Tables(0).Rows(0)("item_id"), "items")
            If displayid.Tables(0).Rows.Count > 0 Then
                Tb_TxtItemsBarcode.Text = displayid.Tables(0).Rows(0)(0)
            End If
            AddbyBarcode(Tb_TxtItemsBarcode)
            Dim RowCount As Integer = 0
            Dim RowIndex As Integer = 0
            Dim QtyC As Decimal = 0
            With Grd_SaleTax
                ' The current cell's row is taken to be the row AddbyBarcode just filled, and its
                ' quantity is copied back into the quantity box.
                RowIndex = .CurrentCellAddress.Y

                Tb_TxtItemsQtyC.Text = .Rows(RowIndex).Cells(Qty_Caption).Value
                .Rows(RowIndex).Cells(SerialNumber_Caption).Value = ItemsDs.Tables(0).Rows(0)("serial")
                ' attrib1 is parsed as a date and stored as text in MMM dd, yyyy form. A value
                ' that DateTime.Parse cannot read throws at this point.
                .Rows(RowIndex).Cells(Attrib1_Caption).Value = DateTime.Parse(ItemsDs.Tables(0).Rows(0)("attrib1")).ToString("MMM dd, yyyy")
            End With
        Else
            ' With no match, focus and selection return to the id box so the id can be retyped.
            MsgBox("Not Found", MsgBoxStyle.Information)
            Txt_IgpId.Focus()
            Txt_IgpId.SelectAll()
        End If
    End Sub
    Private Sub Cmb_Representative_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles Cmb_Representative.SelectedValueChanged
        ' When AddorEdit is empty, a representative change does nothing. Otherwise the next
        ' invoice folio is worked out again.
        If AddorEdit <> "" Then
            NextAvailableInvoiceFolio()
            ' With GetLastItemsFromRep_Enabled at 1, the grid is cleared and refilled from the
            ' newest saletax_m (ordered by dated) of this voucher type, company, fiscal year and
            ' representative. If that representative has no invoice, the grid stays empty.
            If GetLastItemsFromRep_Enabled = 1 Then
                Grd_SaleTax.RowCount = 0
                Dim prev_saletaxm_id As DataSet = MyDataSet("select saletaxm_id from saletax_m where vouchertype_id=" & Me.Tag & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and rep_id=" & Cmb_Representative.SelectedValue & " order by dated desc limit 1", "saletax_m")
                If prev_saletaxm_id.Tables(0).Rows.Count > 0 Then
                    Fill_Detail(prev_saletaxm_id.Tables(0).Rows(0)(0), 0, 0, False, "", Grd_SaleTax, 0, 0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the report's "id" parameter from Txt_Id and asks for a quantity. PrintBarcode then
    ''' fills temp_items for the current row, a tag report is picked by PrintType_Id, and the report
    ''' is previewed or printed according to PrintWithoutPreview_Enabled.
    ''' </summary>
    Private Sub Tb_PrintTag_Click(sender As Object, e As EventArgs) Handles Tb_PrintTag.Click
        Dim crParameterFieldDefinitions As CrystalDecisions.Shared.ParameterFields
        Dim crParameterFieldLocation As CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterFieldDefinitions = New CrystalDecisions.Shared.ParameterFields
        crParameterFieldLocation = New CrystalDecisions.Shared.ParameterField
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim crParameterRangeValue As CrystalDecisions.Shared.ParameterRangeValue
        crParameterRangeValue = New CrystalDecisions.Shared.ParameterRangeValue

        Dim x As Integer
        crParameterFieldLocation.ParameterFieldName = "id"
        crParameterDiscreteValue.Value = MyConvertToDecimal(Txt_Id.Text)
        crParameterFieldLocation.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinitions.Add(crParameterFieldLocation)
        ' The parameter is assigned to the viewer before any early exit, so it is set even when
        ' nothing ends up printed.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = crParameterFieldDefinitions


        Dim Rpt_Sal As Object = Nothing


        ' With no current row, the method leaves before temp_items is touched.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        ' temp_items is emptied so that the report holds only the rows PrintBarcode writes for
        ' this print.
        ExecuteQuery("delete from temp_items")
        ' The prompt defaults to the current row's quantity. x is an Integer, so the converted
        ' answer is rounded by banker's rounding, for example 2.5 becomes 2, and an answer that
        ' converts to 0 stops here.
        x = MyConvertToDecimal(InputBox("Enter Qty. to print?", "Print Qty.", MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value)))
        If x = 0 Then Exit Sub
        Me.PrintBarcode(Grd_SaleTax.CurrentCellAddress.Y, x)

        ' Only 158 and 168 select a report. Any other value leaves Rpt_Sal as Nothing, and the
        ' method exits after temp_items has already been filled.
        Select Case PrintType_Id
            Case 158
                Rpt_Sal = New Dsr_ArticleTag_2up_Code128_DALTELIX_Store
            Case 168
                Rpt_Sal = New Dsr_ArticleTag_2up_Code128_FOR_Store
        End Select

        If Rpt_Sal Is Nothing Then Exit Sub
        Dim txtitemname As CrystalDecisions.CrystalReports.Engine.TextObject
        ' The chosen report must contain a text object named TxtCompanyName, which receives the
        ' company combo's text.
        txtitemname = Rpt_Sal.ReportDefinition.ReportObjects.Item("TxtCompanyName")
        txtitemname.Text = Cmb_Company.Text

        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_Sal
        ' At 2 the user chooses between preview, print and cancel, at 1 the report prints without
        ' preview, and any other value previews it. x is reused here for the message box result.
        If PrintWithoutPreview_Enabled = 2 Then
            x = MsgBox("Preview (Yes)" & vbCrLf & "Print (No)" & vbCrLf & "Do nothing (Cancel)", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
            Select Case x
                Case vbYes
                    Frm_PrintPreview.Show()
                Case vbNo
                    Frm_PrintPreview.rpt_Viewer.PrintReport()
                Case vbCancel
                    Exit Sub
            End Select

        ElseIf PrintWithoutPreview_Enabled = 1 Then
            Frm_PrintPreview.rpt_Viewer.PrintReport()
        Else
            Frm_PrintPreview.Show()
        End If
    End Sub

    Private Sub Pic_PasteCust_Click(sender As System.Object, e As System.EventArgs) Handles Pic_PasteCust.Click
        ' The customer display id held in CustIdM_Clipboard is pasted and resolved through
        ' get_cust_by_displayid.
        Txt_CustId.Text = CustIdM_Clipboard
        get_cust_by_displayid()
    End Sub
    Private Sub Tb_TxtItemsSaleRate_LostFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsSaleRate.LostFocus
        ' Each time the sale rate box loses focus, with the rate visible and a numeric unit rate
        ' selected, the typed rate is written to that items_unit row's discounted_price straight
        ' away, whether or not the invoice is saved.
        If SaleRate_Visible = 1 And IsNumeric(Cmb_UnitRate.SelectedValue) Then
            ExecuteQuery("update items_unit set discounted_price=" & MyConvertToDecimal(Tb_TxtItemsSaleRate.Text) & " where itemunit_id=" & Cmb_UnitRate.SelectedValue)
        End If
    End Sub
    Private Sub Cmd_ShowJournalEntry_Click(sender As Object, e As EventArgs) Handles Cmd_ShowJournalEntry.Click
        With Grd_JournalEntry
            ' Journal lines for this m_id are joined to a totals row whose m_id of 9999999999999
            ' sorts it last. Debit shows positive amounts and Credit the absolute value of
            ' negative ones, and the totals count only rows with coa_id not 0. The totals SELECT
            ' yields one row per journal line, but UNION removes the duplicates and leaves one.
            ' For example, amounts of 500 and -500 give one 500.00 debit line, one 500.00 credit
            ' line and totals of 500.00 each. With no journal lines there is no totals row either.
            Dim Jv As DataSet = MyDataSet("SELECT m_id,EntryType_Id Code, Dated,  coa.coa_name 'Account name',  Narration,  Currency.customertype_name AS Currency,  if(Amount>0,format(Amount,2),0) as Debit,  if(Amount<0,format(abs(Amount),2),0) as Credit " & " FROM " & FinancialsTable_Name & " INNER Join customer_type Rep  ON " & FinancialsTable_Name & ".rep_id = Rep.customertype_id  INNER Join  coa  ON " & FinancialsTable_Name & ".coa_id = coa.coa_id  INNER Join  customer_type Currency  ON " & FinancialsTable_Name & ".currency_Id = Currency.customertype_id  where m_id=" & MyConvertToDecimal(Txt_Id.Text) & " union" & " SELECT 9999999999999 as m_id,'' Code, '' Dated,  '' ,  'T O T A L S ' Narration,  '' AS Currency,  (SELECT format(sum(Amount),2)  FROM " & FinancialsTable_Name & " where coa_id<>0 and Amount>0 and m_id=" & MyConvertToDecimal(Txt_Id.Text) & ") as Debit,  (SELECT format(sum(abs(Amount)),2)  FROM " & FinancialsTable_Name & " where coa_id<>0 and Amount<0 and m_id=" & MyConvertToDecimal(Txt_Id.Text) & ") as Credit " & " FROM " & FinancialsTable_Name & " where m_id=" & MyConvertToDecimal(Txt_Id.Text) & " ORDER BY m_id ASC, Debit DESC, Credit ASC ", FinancialsTable_Name)
            .DataSource = Jv
            .DataMember = FinancialsTable_Name
            .RowHeadersVisible = False
            ' m_id is only needed for the ordering, so it is hidden.
            .Columns("m_id").Visible = False

            For i = 0 To .ColumnCount - 1
                .Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
    End Sub

    Private Sub SlcMultiCombo_Vehicle_AfterSelectEvent() Handles SlcMultiCombo_Vehicle.AfterSelectEvent
        ' Make and Model come from the chosen row's columns of the same names.
        Txt_VehicleMake.Text = Me.SlcMultiCombo_Vehicle.SelectedRow("Make")
        Txt_VehicleModel.Text = Me.SlcMultiCombo_Vehicle.SelectedRow("Model")
    End Sub

    Private Sub SlcMultiCombo_Vehicle_Dropdown() Handles SlcMultiCombo_Vehicle.Dropdown
        ' Without a numeric fiscal year and company, the list is not reloaded and keeps its
        ' previous rows.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
            Exit Sub
        End If

        Dim sql As Object = "" & _
              "SELECT Vehicle_Id Id,Reg,Make,Model  FROM vehicle  WHERE fiscalyear_id = " & _
         Cmb_FiscalYear.SelectedValue & _
    " AND company_id = " & Cmb_Company.SelectedValue


        ' Typed text is matched anywhere in reg, model or make, with single quotes stripped first.
        ' Empty text lists every vehicle of VehicleAccount_VouchertypeId for this fiscal year and
        ' company, ordered by reg.
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(sql & IIf(SlcMultiCombo_Vehicle.MyText = "", "", " and (reg like '%" & Replace(Me.SlcMultiCombo_Vehicle.MyText, "'", "") & "%' or model like '%" & Replace(Me.SlcMultiCombo_Vehicle.MyText, "'", "") & "%' or make like '%" & Replace(Me.SlcMultiCombo_Vehicle.MyText, "'", "") & "%')  ") & _
                                                    " and vouchertype_id in (" & VehicleAccount_VouchertypeId & ") " & " order by reg", conn)
        Dim dt As New DataTable
        Dim da = New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        Me.SlcMultiCombo_Vehicle.Table = dt
        Me.SlcMultiCombo_Vehicle.DisplayMember = "id"
        Me.SlcMultiCombo_Vehicle.ColumnsToDisplay = {"Id", "Reg", "Make", "Model"}


    End Sub

    Private Sub Tb_HoldTrans_Click(sender As Object, e As EventArgs) Handles Tb_HoldTrans.Click
        ' Needs a rights row giving the logged-in user Edit access on this voucher type.
        ' Backslashes and quotes in the user name are escaped for the lookup. Without such a row
        ' the method stops before anything is logged.
        Dim chk_rights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
  " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
    " AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "'" & _
            ") ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If chk_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return
        Else
            ' The log entry is written before the state is checked, so it is recorded even when
            ' Txt_Id is not numeric and nothing changes.
            Log(Me.Tag, "HOLD", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

            ' DarkGray means the invoice is not held and Crimson means it is held. Holding sets
            ' hold_id to 1 and removes the posted rows.
            If Tb_HoldTrans.BackColor = Color.DarkGray And IsNumeric(Txt_Id.Text) = True Then
                Tb_HoldTrans.BackColor = Color.Crimson
                ExecuteQuery("update saletax_m set hold_id=1 where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
                If FinancialEntries = 1 Then
                    ' For the invoice itself, financial rows are matched on floor(EntryType_id)=4,
                    ' so a type such as 4.5 is also removed. The linked records below are matched
                    ' on exactly 4.
                    ExecuteQuery("DELETE FROM " & FinancialsTable_Name & "  WHERE (m_id = " & MyConvertToDecimal(Txt_Id.Text) & ") AND floor(EntryType_id)=4")
                End If
                If StockEntries = 1 Then
                    ExecuteQuery("DELETE FROM " & StocksTable_Name & "  WHERE (m_id = " & MyConvertToDecimal(Txt_Id.Text) & ") AND EntryType_id=2")
                End If
                If FinancialEntries = 1 Then
                    ' The same pair of deletions is repeated for the BoM, BoM2, second-party
                    ' (Tlp_PartyName2.Tag) and wastage ids, each pair gated by its own flags.
                    ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & BoM_SaleTaxM_Id & " and EntryType_Id=4")
                End If
                If StockEntries = 1 Then
                    ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & BoM_SaleTaxM_Id & " and EntryType_Id=2")
                End If
                If FinancialEntries = 1 Then
                    ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & BoM2_SaleTaxM_Id & " and EntryType_Id=4")
                End If
                If StockEntries = 1 Then
                    ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & BoM2_SaleTaxM_Id & " and EntryType_Id=2")
                End If
                If Cust2_FinancialEntries = 1 Then
                    ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & Tlp_PartyName2.Tag & " and EntryType_Id=4")
                End If
                If Cust2_StockEntries = 1 Then
                    ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & Tlp_PartyName2.Tag & " and EntryType_Id=2")
                End If
                If Wastage_FinancialEntries = 1 Then
                    ExecuteQuery("delete from " & FinancialsTable_Name & " where m_id=" & wastage_saletaxmId & " and EntryType_Id=4")
                End If
                If Wastage_StockEntries = 1 Then
                    ExecuteQuery("delete from " & StocksTable_Name & " where m_id=" & wastage_saletaxmId & " and EntryType_Id=2")
                End If
            ElseIf Tb_HoldTrans.BackColor = Color.Crimson And IsNumeric(Txt_Id.Text) = True Then
                ' Releasing sets hold_id back to 0 and rebuilds the entries for the same ids, in
                ' the same order and under the same flags as the deletions.
                Tb_HoldTrans.BackColor = Color.DarkGray
                ExecuteQuery("update saletax_m set hold_id=0 where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
                If FinancialEntries = 1 Then
                    update_financials(4, MyConvertToDecimal(Txt_Id.Text))
                End If
                If StockEntries = 1 Then
                    update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
                End If
                If FinancialEntries = 1 Then
                    update_financials(4, BoM_SaleTaxM_Id)
                End If
                If StockEntries = 1 Then
                    update_StockEntries(2, BoM_SaleTaxM_Id)
                End If
                If FinancialEntries = 1 Then
                    update_financials(4, BoM2_SaleTaxM_Id)
                End If
                If StockEntries = 1 Then
                    update_StockEntries(2, BoM2_SaleTaxM_Id)
                End If
                If Cust2_FinancialEntries = 1 Then
                    update_financials(4, Tlp_PartyName2.Tag)
                End If

                If Cust2_StockEntries = 1 Then
                    update_StockEntries(2, Tlp_PartyName2.Tag)
                End If
                If Wastage_FinancialEntries = 1 Then
                    update_financials(4, wastage_saletaxmId)
                End If
                If Wastage_StockEntries = 1 Then
                    update_StockEntries(2, wastage_saletaxmId)
                End If
            End If
        End If


    End Sub

    Private Sub Cmd_Qt2100ShowHide_Click(sender As Object, e As EventArgs) Handles Cmd_Qt2100ShowHide.Click
        ' Passes the opposite of the stored state: 0 becomes 1, and any other value becomes 0.
        Qt2100_Toggle(IIf(QT2100_Keypad_HiddenShown = 0, 1, 0))
    End Sub
    Private Sub Qt2100_Toggle(Optional ShowHidden As String = "")
        If ShowHidden = 0 Then
            ' Collapsing leaves only the toggle button in view plus 3 pixels. For example, a
            ' button at top 5 with height 25 gives a panel height of 33.
            Panel_QT2100.Height = Cmd_Qt2100ShowHide.Height + Cmd_Qt2100ShowHide.Top + 3
            ExecuteQuery("update vouchertype_trans set QT2100_Keypad_HiddenShown=" & 0 & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
            QT2100_Keypad_HiddenShown = 0
        ElseIf ShowHidden = 1 Then
            ' The state is set before Qt2100_show runs and is saved to vouchertype_trans after it.
            QT2100_Keypad_HiddenShown = 1
            Qt2100_show()
            ExecuteQuery("update vouchertype_trans set QT2100_Keypad_HiddenShown=" & 1 & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
        ElseIf ShowHidden = "" Then
            Qt2100_Toggle(IIf(QT2100_Keypad_HiddenShown = 1, 0, 1))
        End If
    End Sub

    Private Sub Panel_qt2100_MouseDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_QT2100.MouseDown, Lbl_Qt2100.MouseDown
        ' dragging, beginX and beginY are shared with the MouseMove handler. The label carries the
        ' same handlers, so a drag can start on either control.
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Panel_qt2100_MouseMove(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_QT2100.MouseMove, Lbl_Qt2100.MouseMove
        If dragging = True Then
            ' The panel moves by the pointer's offset from the grab point, and since the panel
            ' moves with it, the grab point stays under the pointer. For example, grabbing at
            ' (10,5) and moving to (14,5) shifts the panel 4 pixels right.
            Panel_QT2100.Location = New System.Drawing.Point(Panel_QT2100.Location.X + _
            (e.X - beginX), Panel_QT2100.Location.Y + (e.Y - beginY))

            ' The resize button is kept at the panel's bottom-right corner and brought to the
            ' front so the moved panel does not cover it.
            Cmd_Qt2100Resize.Left = Panel_QT2100.Left + Panel_QT2100.Width - 0
            Cmd_Qt2100Resize.Top = Panel_QT2100.Top + Panel_QT2100.Height - 0
            Cmd_Qt2100Resize.BringToFront()
            Me.Refresh()
        End If
    End Sub

End Class
